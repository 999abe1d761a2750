' Drives the item grid and buttons of a document form that edits the shared m_DODUMENT object
' according to m_mode. The grid layout sets captions, widths and order, then decides per mode
' which columns can be edited and whether rows can be added or deleted; key handlers turn Enter
' and the arrow keys into cell moves that open the editor. Saving copies the form into m_DODUMENT
' with SetData, checks the items and fields, then calls Insert in mode 3 or Update otherwise, and
' reloads the form with LoadData. The picker buttons and context menus write each chosen or
' cleared value to both the document and its label so the two stay in step.
Imports DRATATO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_RM_POVRAT_KUPCA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True after a successful save; it is public so code outside the form can read it.
    ''' </summary>
    Public ISChanged As Boolean = False
    Dim ART_LIST_SHOW_FIRST As Boolean = True

    ''' <summary>
    ''' Whether the form opens maximized is read once, here, from the local RM_FORM_MAXIMIZED
    ''' setting.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        If G_Postavke_LOCAL.RM_FORM_MAXIMIZED Then
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    ''' <summary>
    ''' A DELETE click does not remove the row; it sets the row's DELETED cell, recalculates the
    ''' document totals, then UpdateData commits the grid's pending edits to the bound data. A NAZIV
    ''' click opens article details for the active row, using the document's current warehouse.
    ''' </summary>
    Private Sub grdStavke_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try
            If e.Cell.Column.Key = "DELETE" Then 'delete
                e.Cell.Row.Cells("DELETED").Value = True
                Recalculate_Document_Data()
                grdStavke.UpdateData()
            ElseIf e.Cell.Column.Key = "NAZIV" Then
                If Not grdStavke.ActiveRow Is Nothing Then
                    ' Any exception from reading or converting ARTIKAL_ID lands in the Catch below
                    ' and is shown as a message.
                    Dim item_id As Integer = CInt(GetValue(grdStavke.ActiveRow, "ARTIKAL_ID"))
                    Call ShowArticalDetail(item_id, m_DODUMENT.SKLADISTE_ID)
                End If
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The grid raises InitializeLayout when its layout is built for a data source, so the column
    ''' setup below is reapplied each time data is bound.
    ''' </summary>
    Private Sub grdStavke_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            SetDataGridAppearence_STAVKE()

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets captions, widths, positions and formats, then per-mode editability, the DELETE button
    ''' look, auto-sizing of text columns and autosuggest. Every column named by key must exist in
    ''' band 0; a missing key throws, the Catch shows the message, and the remaining settings are
    ''' skipped.
    ''' </summary>
    Public Sub SetDataGridAppearence_STAVKE()
        Try
            Call GridSettingsColors(grdStavke, True)
            grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = UIElementBorderStyle.Inset
            grdStavke.DisplayLayout.Override.CellClickAction = CellClickAction.EditAndSelectText
            ' True only in mode 2; passed as an extra GridSettingsColumns argument for NAZIV and
            ' TOTAL.
            Dim bAllowDescriptionOrArticleEdit As Boolean = (m_mode = 2)
            Call GridSettingsColumns(grdStavke, "CODE", "Šifra", 100, 0, HAlign.Left)

            Call GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 100, 1, HAlign.Left, , bAllowDescriptionOrArticleEdit, True)
            Call GridSettingsColumns(grdStavke, "OPIS", "Opis", 200, 2, HAlign.Left)
            Call GridSettingsColumns(grdStavke, "PRICE", "Nabavna cijena", 80, 3, HAlign.Right, "#,##0.00")
            Call GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI", "VP cijena", 80, 4, HAlign.Right, "#,##0.00")
            Call GridSettingsColumns(grdStavke, "JED_MJERE", "Jed.", 40, 5, HAlign.Left)


            Call GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 30, 6, HAlign.Right, "#,##0.00", , True, , , , True)
            Call GridSettingsColumns(grdStavke, "RABAT", "Rabat" & ControlChars.CrLf & "(%)", 30, 7, HAlign.Right)
            Call GridSettingsColumns(grdStavke, "PRICE_RABAT", "Jedinična" & ControlChars.CrLf & "cijena", 80, 8, HAlign.Right, "#,##0.00")
            Call GridSettingsColumns(grdStavke, "TOTAL", "Iznos" & ControlChars.CrLf & "nabave", 80, 13, HAlign.Right, "#,##0.00", , bAllowDescriptionOrArticleEdit, , , , True)
            Call GridSettingsColumns(grdStavke, "TOTAL_VPC", "VPC" & ControlChars.CrLf & "Iznos", 80, 13, HAlign.Right, "#,##0.00", , True, , , , True)
            ' DELETE gets the highest position, 14, so it sits after the amount columns; it is
            ' turned into a button further down.
            Call GridSettingsColumns(grdStavke, "DELETE", " ", 40, 14, HAlign.Center)


            ' Mode 2 only hides DELETE; mode 3, or mode 1 with RM_ALLOW_EDIT on, unlocks the item
            ' columns; mode 1 with RM_ALLOW_EDIT off locks them all except OPIS. Any other m_mode
            ' leaves activation as GridSettingsColumns set it.
            If m_mode = 2 Then
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
            ElseIf m_mode = 3 Or (m_mode = 1 And My.Settings.RM_ALLOW_EDIT = True) Then

                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Activation.AllowEdit

                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_ZAV").CellActivation = Activation.AllowEdit

                ' MARZA is editable only when the MARZA_CHANGE setting allows it.
                If G_RM_POSTAVKE.MARZA_CHANGE = True Then
                    grdStavke.DisplayLayout.Bands(0).Columns("MARZA").CellActivation = Activation.AllowEdit
                Else
                    grdStavke.DisplayLayout.Bands(0).Columns("MARZA").CellActivation = Activation.Disabled
                End If
                ' This check runs after the AllowEdit on PRICE_JED_PRODAJNI above, so the
                ' PRICE_JED_PRODAJNI_CHANGE setting decides that column's final state.
                If G_RM_POSTAVKE.PRICE_JED_PRODAJNI_CHANGE = True Then
                    grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI").CellActivation = Activation.AllowEdit
                Else
                    grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI").CellActivation = Activation.Disabled
                End If
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
            ElseIf m_mode = 1 And My.Settings.RM_ALLOW_EDIT = False Then
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Activation.Disabled
                ' OPIS stays editable here, although the other item columns are locked.
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_ZAV").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
            End If
            ' The fixed add row on top appears only in mode 3, so new items can be typed straight
            ' into the grid only then.
            If m_mode = 3 Then
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
            Else
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
            End If

            ' Two header lines are needed because several captions above contain a CrLf.
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2

            ' Button style makes a click raise ClickCellButton, which handles the DELETE key in
            ' grdStavke_ClickCellButton.
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Style = ColumnStyle.Button
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Underline = DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Bold = DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ForeColor = Color.Red
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Header.Caption = "Izbriši"


            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = HAlign.Center


            ' OPIS and DESCRIPTION_ADDITIONAL are multiline with free row sizing, so a row grows
            ' to show long text.
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellMultiLine = DefaultableBoolean.True

            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").AutoSizeEdit = DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellMultiLine = DefaultableBoolean.True

            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

            ' With Contains filtering, typing "ab" suggests values that contain "ab" anywhere, not
            ' only at the start.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1
            ' OS themes are turned off so the colors from GridSettingsColors are drawn instead of
            ' the system style.
            grdStavke.UseOsThemes = DefaultableBoolean.False
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens details of the user recorded as creator of the document.
    ''' </summary>
    Private Sub lblUserCreated_Click(sender As Object, e As EventArgs)
        Try

            Call ShowUserDetail(m_DODUMENT.USR_ID_CREATED)

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes; F6 starts editing only in mode 2; F3 opens the article list; F9 or F5 save in
    ''' every mode except 2; any other key goes to ShowPrecaci. The button handlers are called with
    ''' Nothing, which they do not read.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            Call Me.Close()
        ElseIf e.KeyCode = Keys.F6 Then
            If m_mode = 2 Then
                Call btnEdit_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            Call btnArticleList_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then
            If m_mode = 2 Then
            Else
                Call btnSave_Click(Nothing, Nothing)
            End If
        Else
            Call ShowPrecaci(e)
        End If

    End Sub

    ''' <summary>
    ''' Runs only when both a row and a cell are active. In OPIS every key except Tab passes
    ''' through, so Enter and the arrows keep working inside the multiline text.
    ''' </summary>
    Private Sub grdStavke_KeyDown(sender As Object, e As KeyEventArgs) Handles grdStavke.KeyDown
        If Not (grdStavke.ActiveRow Is Nothing) Then
            If Not (grdStavke.ActiveCell Is Nothing) Then
                If grdStavke.ActiveCell.Column.Key = "OPIS" AndAlso e.KeyCode <> Keys.Tab Then
                    e.Handled = False
                    Return
                End If
                ' Enter moves to the cell below and opens its editor instead of the grid's default
                ' behaviour.
                If e.KeyCode = Keys.Enter Then
                    e.Handled = True 'ovo ne propusta dalje
                    grdStavke.PerformAction(UltraGridAction.BelowCell)
                    grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                ElseIf e.KeyCode = Keys.Down Then
                    ' Up and Down in NAZIV or CODE are left unhandled, so the grid's own handling,
                    ' including the autosuggest list set up for these columns, gets them.
                    If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                        e.Handled = False
                        Return
                    End If
                    e.Handled = True 'ovo ne propusta dalje
                    grdStavke.PerformAction(UltraGridAction.BelowCell)
                    grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                ElseIf e.KeyCode = Keys.Up Then
                    If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                        e.Handled = False
                        Return
                    End If
                    e.Handled = True 'ovo ne propusta dalje
                    grdStavke.PerformAction(UltraGridAction.AboveCell)
                    grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                ElseIf e.KeyCode = Keys.Right Then
                    e.Handled = True 'ovo ne propusta dalje
                    grdStavke.PerformAction(UltraGridAction.NextCellByTab)
                    grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                ElseIf e.KeyCode = Keys.Left Then
                    e.Handled = True 'ovo ne propusta dalje

                    grdStavke.PerformAction(UltraGridAction.PrevCellByTab)
                    grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                ElseIf e.KeyCode = Keys.Tab Then
                    If m_mode = 2 Then
                    Else
                        e.Handled = True 'ovo ne propusta dalje
                        Call grdStavke.PerformAction(UltraGridAction.NextCellByTab)
                        Call grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                        Dim Cel As UltraWinGrid.UltraGridCell = grdStavke.ActiveCell
                        ' Example: if the next two cells are in Disabled columns, neither enters
                        ' edit mode, so the loop steps past both and stops at the third.
                        While Not (Cel Is Nothing) AndAlso Cel.IsInEditMode = False
                            If Not grdStavke.PerformAction(UltraGridAction.NextCellByTab) Then Exit While
                            Call grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                            Cel = grdStavke.ActiveCell
                        End While

                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' SetData runs first so IsStavkeOK checks the quantities as currently shown in the form.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Call SetData()
            ' If the quantity signs do not suit the document type, a message is shown and nothing
            ' is saved.
            If Not IsStavkeOK(m_DODUMENT) Then
                If MessageBox.Show("Stavke za ovaj tip dokumenta nemaju valjan predznak za količinu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information) <> DialogResult.None Then
                    Return
                End If
            End If
            If ValidateFields() Then
                Call SetData()
                ' Mode 3 inserts a new document; any other mode updates the existing one.
                If m_mode = 3 Then
                    Call m_DODUMENT.Insert()
                Else
                    Call m_DODUMENT.Update()
                End If
                ISChanged = True
                ' The form is reloaded from the saved document so the grid and labels show what
                ' was stored.
                LoadData(m_DODUMENT)
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Call Me.Close()
    End Sub

    ''' <summary>
    ''' Edit mode is entered only if CanEdit_RM_Document allows it for this document.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If Not CanEdit_RM_Document(m_DODUMENT, True) Then
            Return
        End If
        Call SetMode(1)
    End Sub
    ''' <summary>
    ''' In mode 1 Cancel discards the edits by reloading the document; in any other mode it closes
    ''' the form.
    ''' </summary>
    Private Sub btnCancel_Click_1(sender As Object, e As EventArgs) Handles btnCancel.Click
        If m_mode = 1 Then
            Call RefreshData()
        Else
            Call Me.Close()
        End If
    End Sub
    Public Sub RefreshData()
        Try
            ' A new RM_Document is built from the header ID, so any changes held only in
            ' m_DODUMENT are dropped.
            LoadData(New RM_Document(m_DODUMENT.DOC_ZAGLAVLJE_ID))
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears whichever field's label opened the context menu: the warehouse and company IDs go to
    ''' 0 and the contact to Guid.Empty. Nothing is cleared in mode 2.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click
        If Not m_mode = 2 Then
            Dim tsms As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim cms As ContextMenuStrip = CType(tsms.Owner, ContextMenuStrip)
            If cms.SourceControl.Equals(lblSKLADISTA) Then
                m_DODUMENT.SKLADISTE_ID = 0
                lblSKLADISTA.Text = ""
            ElseIf cms.SourceControl.Equals(lblCompany) Then
                m_DODUMENT.COMPANY_ID = 0
                lblCompany.Text = ""
            ElseIf cms.SourceControl.Equals(lblContact) Then
                m_DODUMENT.CONTACT_ID = System.Guid.Empty
                lblContact.Text = ""
            End If
        End If
    End Sub

    Private Sub btnPrintPreview_Click(sender As Object, e As EventArgs)
        Try
            If (m_mode = 2) Then
            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' The warehouse is taken only when the picker returns OK with an active row. A form shown with
    ''' ShowDialog is not disposed on close, hence the explicit Dispose.
    ''' </summary>
    Private Sub btnListaSkladista_Click(sender As Object, e As EventArgs) Handles btnListaSkladista.Click
        Try
            Dim frm As New frm_RM_SkladisteLista(True, 3)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not frm.grdItems.ActiveRow Is Nothing Then
                    m_DODUMENT.SKLADISTE_NAME = frm.CHOSED_NAME
                    m_DODUMENT.SKLADISTE_ID = frm.CHOSED_ID
                    lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by two menu items; copies the text of whichever control opened the menu. False means
    ''' the clipboard data is not kept after the application exits.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim tsms As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim cms As ContextMenuStrip = CType(tsms.Owner, ContextMenuStrip)
            Dim txt As String = cms.SourceControl.Text
            Clipboard.SetDataObject(txt, False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A company is taken only for an ID above 0. Picking a company always clears the contact, both
    ''' on the document and on its label.
    ''' </summary>
    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try
            Dim FRM As New frm_BASE_CompanyList(1, True, False)
            If FRM.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If FRM.CHOSED_COMPANY_ID > 0 Then
                    m_DODUMENT.COMPANY_NAME = FRM.CHOSED_COMPANY_NAME
                    lblCompany.Text = FRM.CHOSED_COMPANY_NAME
                    m_DODUMENT.COMPANY_ID = FRM.CHOSED_COMPANY_ID
                    lblContact.Text = ""
                    m_DODUMENT.CONTACT_ID = System.Guid.Empty
                End If
            End If
            FRM.Dispose()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The contact list opens for the document's current company. Picking a contact also overwrites
    ''' the company with the contact's company, so company and contact always match.
    ''' </summary>
    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try
            Dim FRM As New frm_BASE_ContactList(m_DODUMENT.COMPANY_ID, m_DODUMENT.COMPANY_NAME, True)
            If FRM.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not FRM.CHOSED_CONTACT_ID.Equals(System.Guid.Empty) Then
                    m_DODUMENT.CONTACT_NAME = FRM.CHOSED_CONTACT_NAME
                    lblContact.Text = FRM.CHOSED_CONTACT_NAME
                    m_DODUMENT.CONTACT_ID = FRM.CHOSED_CONTACT_ID
                    m_DODUMENT.COMPANY_NAME = FRM.CHOSED_COMPANY_NAME
                    lblCompany.Text = FRM.CHOSED_COMPANY_NAME
                    m_DODUMENT.COMPANY_ID = FRM.CHOSED_COMPANY_ID
                End If
            End If
            FRM.Dispose()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
