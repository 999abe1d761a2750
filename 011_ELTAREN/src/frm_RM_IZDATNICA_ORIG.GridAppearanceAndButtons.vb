' Sets up the item grid of a warehouse document form and handles its keys, buttons and context
' menus for editing and saving the document held in m_DODUMENT. m_mode drives almost everything:
' mode 2 hides deletion and blocks saving, mode 3 adds a fixed add-row and saves with Insert, and
' other modes save with Update. The grid layout is rebuilt whenever the warehouse changes, because
' the price columns depend on that warehouse. Saving copies the form into m_DODUMENT with SetData,
' checks quantity signs, validates fields and optionally availability, then persists and reloads,
' so the form always shows what was stored.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports System.Data.SqlClient
Imports Infragistics.Shared
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGanttView
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinTree

Partial Public Class frm_RM_IZDATNICA_ORIG
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    ''' <summary>
    ''' Set to True after each successful save in btnSave_Click; nothing in this class resets it.
    ''' </summary>
    Public ISChanged As Boolean = False

    Public Sub SetDataGridAppearence_STAVKE()
        Try
            Dim is_Real As Boolean
            mod_GUI.GridSettingsColors(Me.grdStavke, True)
            Me.grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = UIElementBorderStyle.Dotted
            Me.grdStavke.DisplayLayout.Override.CellClickAction = CellClickAction.EditAndSelectText
            Me.grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2
            Me.grdStavke.DisplayLayout.Bands(0).Summaries.Clear()
            ' is_Real is True only in mode 2; it is passed as a flag for NAZIV and for the
            ' purchase price and total columns.
            If m_mode = 2 Then
                is_Real = True
            Else
                is_Real = False
            End If
            ' Without a document the colors and base overrides are already applied but no column
            ' is configured, because the warehouse lookup below needs m_DODUMENT.
            If m_DODUMENT Is Nothing Then Exit Sub
            ' Recomputed on every call from the document's current warehouse, so VP and MP price
            ' columns follow whichever warehouse is selected at the time of the call.
            _IS_MATERIJALNO = IsSkladisteMaterijalno_BySklad_ID(m_DODUMENT.SKLADISTE_ID)
            ' The fifth argument orders the columns: item columns take 0 to 10, and totals and the
            ' delete button take 20 to 22, so they stay after the item columns.
            mod_GUI.GridSettingsColumns(Me.grdStavke, "CODE", "Šifra", 100, 0, HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_SIFRA)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "KPD", "KPD", 70, 1, HAlign.Left, Nothing, False, G_Postavke_LOCAL.SHOW_KPD)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "NAZIV", "Artikal", 100, 2, HAlign.Left, Nothing, is_Real, True)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "OPIS", "Opis", 200, 3, HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_OPIS)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "JED_MJERE", "Jed.", 40, 4, HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "NORM_ID", "Normativ", 30, 5, HAlign.Left, Nothing, True, True)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "PRICE_TOT", "Jed. nabavna" & vbNewLine & "cijena ukupno", 80, 6, HAlign.Right, "#,##0.00", False, is_Real)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "PRICE_JED_PRODAJNI", "VP" & vbNewLine & "cijena", 80, 7, HAlign.Right, "#,##0.00", False, Not _IS_MATERIJALNO)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "PRICE_JED_PRODAJNI_MPC", "MP" & vbNewLine & "cijena", 80, 8, HAlign.Right, "#,##0.00", False, Not _IS_MATERIJALNO)
            ' Stock quantity gets a True flag only in mode 3, when the document is being created.
            mod_GUI.GridSettingsColumns(Me.grdStavke, "QUANTITY_SKL", "Kol." & vbNewLine & "na skladištu", 30, 9, HAlign.Right, "#,##0.00", False, m_mode = 3)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "QUANTITY", "Kol.", 30, 10, HAlign.Right, "#,##0.00", False, True, , , , True)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "TOTAL", "Nabavni" & vbNewLine & "iznos", 80, 20, HAlign.Right, "#,##0.00", False, is_Real, , , , True)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "TOTAL_MPC", "Maloprodajni" & vbNewLine & "iznos", 80, 21, HAlign.Right, "#,##0.00", False, is_Real, , , , True)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "DELETE", " ", 40, 22, HAlign.Center, Nothing)

            ' Edit rights by mode: mode 2 only hides delete; mode 3, or mode 1 with RM_ALLOW_EDIT,
            ' opens quantity, descriptions, name and code and shows delete; mode 1 without that
            ' setting disables the columns but leaves OPIS editable. Any exception here, such as a
            ' missing column key, ends the method in the Catch and skips the remaining layout
            ' settings.
            If m_mode = 2 Then
                Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
            ElseIf m_mode = 3 Or (m_mode = 1 And My.Settings.RM_ALLOW_EDIT = True) Then
                Me.grdStavke.DisplayLayout.Override.CellClickAction = CellClickAction.EditAndSelectText
                Me.grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
            ElseIf m_mode = 1 And My.Settings.RM_ALLOW_EDIT = False Then
                Me.grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI").CellActivation = Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("PRICE_ZAV").CellActivation = Activation.Disabled
                Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
            End If
            ' Only a new document gets the add-row fixed on top; in every other mode rows cannot
            ' be added from the grid.
            If m_mode = 3 Then
                Me.grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
            Else
                Me.grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
            End If
            Me.grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2
            ' DELETE is shown as a red, bold, underlined button; pressing Enter on it is handled
            ' in grdStavke_KeyDown.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Style = ColumnStyle.Button
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Underline = DefaultableBoolean.True
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Bold = DefaultableBoolean.True
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ForeColor = Color.Red
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Header.Caption = "Izbriši"
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = HAlign.Center

            ' OPIS and DESCRIPTION_ADDITIONAL are multiline with free row sizing, so long text
            ' makes the row taller instead of being cut off.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = RowSizing.AutoFree
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = DefaultableBoolean.True
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellMultiLine = DefaultableBoolean.True

            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").AutoSizeEdit = DefaultableBoolean.True
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.Override.RowSizing = RowSizing.AutoFree
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellMultiLine = DefaultableBoolean.True

            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.Override.RowSizing = RowSizing.AutoFree
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.Override.RowSizing = RowSizing.AutoFree
            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

            ' Contains filtering lets a user type any part of a name or code to get suggestions,
            ' not just its beginning.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = AutoCompleteMode.Suggest
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = AutoSuggestFilterMode.Contains
            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = AutoCompleteMode.Suggest
            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = AutoSuggestFilterMode.Contains
            Me.grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            Me.grdStavke.DisplayLayout.Override.RowSpacingAfter = 1
            Me.grdStavke.UseOsThemes = DefaultableBoolean.False
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private ART_LIST_SHOW_FIRST As Boolean = True

#End Region

    Private Sub lblUserCreated_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ShowUserDetail(m_DODUMENT.USR_ID_CREATED)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The window state is set after InitializeComponent, so the local setting overrides any state
    ''' set by the designer.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        If G_Postavke_LOCAL.RM_FORM_MAXIMIZED = True Then Me.WindowState = Windows.Forms.FormWindowState.Maximized
    End Sub


    ''' <summary>
    ''' Esc closes the form; F6 enters edit mode only from mode 2; F3 opens the article list; F9 and
    ''' F5 save in every mode except 2; any other key goes to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F6 Then
            If m_mode <> 2 Then Exit Sub
            Me.btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            Me.btnArticleList_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then
            If m_mode = 2 Then Exit Sub
            btnSave_Click(Nothing, Nothing)
        Else
            mod_Functions.ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' Replaces the grid's default key handling so Enter, arrows and Tab move between cells in a
    ''' fixed pattern.
    ''' </summary>
    Private Sub grdStavke_KeyDown(sender As Object, e As KeyEventArgs) Handles grdStavke.KeyDown

        If grdStavke.ActiveRow Is Nothing Then Exit Sub
        If grdStavke.ActiveCell Is Nothing Then Exit Sub
        ' In OPIS every key except Tab goes to the editor, so Enter and arrows work inside the
        ' multiline text.
        If grdStavke.ActiveCell.Column.Key = "OPIS" AndAlso e.KeyCode <> Keys.Tab Then
            e.Handled = False
            Exit Sub
        End If
        ' Enter on DELETE only flags the row as DELETED and recalculates the totals; the row stays
        ' in the data, so the flag must be honoured wherever rows are saved or summed.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If grdStavke.ActiveCell.Column.Key = "DELETE" Then
                grdStavke.ActiveRow.Cells("DELETED").Value = True
                Recalculate_Document_Data()
                grdStavke.Focus()
                Exit Sub
            End If
            ' After an article is chosen by name, code or barcode, Enter jumps straight to
            ' QUANTITY in edit mode, so the usual entry sequence is article then quantity.
            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Or grdStavke.ActiveCell.Column.Key = "ART_BAR_KOD" Then
                grdStavke.Focus()
                grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                grdStavke.PerformAction(UltraGridAction.FirstColumn, False, False)
            Else
                ' In other columns Enter moves one row down; landing on the add-row starts editing
                ' it, so items can be entered one after another without the mouse.
                grdStavke.PerformAction(UltraGridAction.BelowCell)
                grdStavke.PerformAction(UltraGridAction.FirstColumn)
                If grdStavke.ActiveRow.IsAddRow Then
                    EnterEditModeOnAddRow()
                End If
            End If

        ElseIf e.KeyCode = Keys.Down Then
            ' Up and Down in NAZIV and CODE stay with the editor so the user can move through the
            ' suggestion list.
            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
                Exit Sub
            End If
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.BelowCell)
            grdStavke.PerformAction(UltraGridAction.FirstColumn)
        ElseIf e.KeyCode = Keys.Up Then
            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
                Exit Sub
            End If
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.AboveCell)
            grdStavke.PerformAction(UltraGridAction.FirstColumn)
        ElseIf e.KeyCode = Keys.Right Then
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.NextCellByTab)
            grdStavke.PerformAction(UltraGridAction.FirstColumn)
        ElseIf e.KeyCode = Keys.Left Then
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.PrevCellByTab)
            grdStavke.PerformAction(UltraGridAction.FirstColumn)
        ElseIf e.KeyCode = Keys.Tab Then
            If m_mode = 2 Then Exit Sub
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.NextCellByTab)
            grdStavke.PerformAction(UltraGridAction.FirstColumn)
            Dim acCell = grdStavke.ActiveCell
            Do Until (acCell Is Nothing) OrElse acCell.IsInEditMode 'skoci preko readonly kolona
                If grdStavke.PerformAction(UltraGridAction.NextCellByTab) Then
                    grdStavke.PerformAction(UltraGridAction.FirstColumn)
                Else
                    Exit Do
                End If
                acCell = grdStavke.ActiveCell
            Loop
        End If

    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try
            ' SetData runs first, so the sign check sees the quantities currently shown in the
            ' grid.
            SetData()
            If Not IsStavkeOK(m_DODUMENT) Then
                ' Show with OK only ever returns OK, never None, so invalid signs always stop the
                ' save.
                If Windows.Forms.MessageBox.Show("Stavke za ovaj tip dokumenta nemaju valjan predznak za količinu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information) <> Windows.Forms.DialogResult.None Then
                    Exit Sub
                End If
            End If
            ' RM settings are loaded on demand, because CHECK_AVAILABILITY is read from them just
            ' below.
            If G_RM_POSTAVKE Is Nothing Then mod_Functions.Load_Postavke_RM()
            If ValidateFields() Then
                If G_RM_POSTAVKE.CHECK_AVAILABILITY = True Then
                    ' The availability form is created but not shown; only its m_IS_COUNT_OK
                    ' result is read before it is disposed.
                    Dim frm As New frm_WO_Raspolozivost(False, Nothing, Nothing, m_DODUMENT, Nothing, Nothing)
                    Dim isCountOk As Boolean = frm.m_IS_COUNT_OK
                    frm.Dispose()
                    If isCountOk = False Then
                        MessageBox.Show("Postoje artikli s nedovoljnim stanjem na skladištu!" & vbNewLine & "Prilagodite količine na dokumentu onima na skladistu!", "Info", MessageBoxButtons.OK)
                        Exit Sub
                    End If
                End If
                ' SetData runs again before persisting, so the stored document matches the grid
                ' after the checks.
                SetData()
                ' A new document (mode 3) is inserted and any other is updated; reloading
                ' afterwards shows the stored state, including any values set while saving.
                If m_mode = 3 Then
                    m_DODUMENT.Insert()
                Else
                    m_DODUMENT.Update()
                End If
                Me.ISChanged = True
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
    ''' Editing is refused for a closed year, skipped when IsDodumentLocked reports True, and needs
    ''' warehouse administration rights before switching to mode 1.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If G_Postavke_DB.SYS_YEAR_CLOSED Then
            MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Not IsDodumentLocked(m_DODUMENT) Then
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                SetMode(1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' In mode 1 cancel throws away unsaved edits by reloading the document; in every other mode it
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
    ''' A fresh RM_Document is built from the header id, so edits held only in memory are dropped.
    ''' </summary>
    Public Sub RefreshData()
        Try
            LoadData(New RM_Document(m_DODUMENT.DOC_ZAGLAVLJE_ID))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click
        ' Does nothing in mode 2. The menu's SourceControl tells which label opened it; the
        ' matching id on the document is set to 0 and the label is emptied.
        If m_mode = 2 Then Exit Sub
        Dim itm As ToolStripMenuItem = sender
        Dim cms As ContextMenuStrip = itm.Owner
        ' Clearing the warehouse rebuilds the grid layout, so the price columns follow the
        ' cleared warehouse.
        If cms.SourceControl.Equals(lblSKLADISTA) Then
            m_DODUMENT.SKLADISTE_ID = 0
            lblSKLADISTA.Text = ""
            SetDataGridAppearence_STAVKE()
        ElseIf cms.SourceControl.Equals(lblSN) Then
            m_DODUMENT.SERVISNI_NALOG_ID = 0
            lblSN.Text = ""
        ElseIf cms.SourceControl.Equals(lblMjestoTroska) Then
            m_DODUMENT.MJESTO_TROSKA_ID = 0
            lblMjestoTroska.Text = ""
        ElseIf cms.SourceControl.Equals(lblBill) Then
            m_DODUMENT.BILL_ID = 0
            lblBill.Text = ""
        ElseIf cms.SourceControl.Equals(lblStroj) Then
            m_DODUMENT.STROJ_ID = 0
            lblStroj.Text = ""
        End If
    End Sub


    Private Sub btnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If m_mode = 2 Then
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The document changes only when the dialog returns OK with an active row; the grid is then
    ''' rebuilt so the price columns match the new warehouse.
    ''' </summary>
    Private Sub btnListaSkladista_Click(sender As System.Object, e As System.EventArgs) Handles btnListaSkladista.Click
        Try
            Dim frm As New frm_RM_SkladisteLista(True, 3)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not frm.grdItems.ActiveRow Is Nothing Then
                    m_DODUMENT.SKLADISTE_NAME = frm.CHOSED_NAME
                    m_DODUMENT.SKLADISTE_ID = frm.CHOSED_ID
                    lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
                    SetDataGridAppearence_STAVKE()
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Copies the text of whichever control opened the menu; False means the clipboard data is not
    ''' kept after the application exits.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim itm As ToolStripMenuItem = sender
            Dim cms As ContextMenuStrip = itm.Owner
            Clipboard.SetDataObject(cms.SourceControl.Text, False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Like Enter on DELETE, this only sets the DELETED flag on the row and does not remove it.
    ''' </summary>
    Private Sub grdZavisni_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs)
        Try
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnRedistribute_Click(sender As Object, e As EventArgs)
        RedistributeZvisniTrosak()
    End Sub
End Class
