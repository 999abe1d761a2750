' Sets up the item grid of an opening-stock document form and handles the form's buttons, shortcut
' keys and context menus. The field m_mode drives most of it. SetDataGridAppearence_STAVKE uses it
' to pick the editable columns, the delete column and the add row, and the shortcut handlers let
' F6 start editing only in mode 2 and block saving in that mode. Saving runs SetData, a
' negative-quantity check and ValidateFields, then Insert or Update on m_DODUMENT, and reloads the
' form with LoadData. Choosing a warehouse re-runs the grid setup, because how several value
' columns are configured depends on whether that warehouse is material.
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports Microsoft.Reporting.WinForms
Imports System.ComponentModel
Imports System.Drawing.Printing

Partial Public Class frm_RM_POCETNO_STANJE
    Inherits System.Windows.Forms.Form

    ' module m_Mode
    ' 1 = PREGLED I EDIT
    ' 2 = PREGLED BEZ EDIT
    ' 3 = UNOS
    ' 4 = STORNO

    Public ISChanged As Boolean = False
    Private FILTER_ACTIVE As Boolean = False

    ''' <summary>
    ''' Can run more than once: it is called again after a warehouse is picked, and each run
    ''' re-applies captions, widths and activation from the current m_mode and warehouse. Any
    ''' failure, such as a column key missing from the bound band, is shown by
    ''' SHOW_EXCEPTION_MESSAGE and stops the rest of the setup at that point.
    ''' </summary>
    Public Sub SetDataGridAppearence_STAVKE()
        Try
            GridSettingsColors(grdStavke, True)
            grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.Inset
            grdStavke.DisplayLayout.Override.CellClickAction = CellClickAction.EditAndSelectText
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2

            Dim AllowEditMode As Boolean
            ' AllowEditMode is passed only to the NAZIV column setup below, and is True only in
            ' PREGLED_BEZ_EDIT mode.
            If m_mode = frm_MODE.PREGLED_BEZ_EDIT Then AllowEditMode = True Else AllowEditMode = False

            ' _IS_MATERIJALNO must be set before the column calls that read it; when there is no
            ' document yet it keeps whatever value it already had.
            If Not m_DODUMENT Is Nothing Then
                _IS_MATERIJALNO = IsSkladisteMaterijalno_BySklad_ID(m_DODUMENT.SKLADISTE_ID)
            End If

            GridSettingsColumns(grdStavke, "CODE", "Šifra", 100, 0, Infragistics.Win.HAlign.Left)
            GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 300, 1, Infragistics.Win.HAlign.Left, Nothing, AllowEditMode, True)
            GridSettingsColumns(grdStavke, "JED_MJERE", "Jed." & vbCrLf & "mjere", 40, 4, Infragistics.Win.HAlign.Left)

            GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 50, 5, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, False)

            GridSettingsColumns(grdStavke, "PRICE", "Jed. cijena" & vbCrLf & "nabavna", 80, 6, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI_MPC", "Maloprodajna" & vbCrLf & "cijena", 80, 9, Infragistics.Win.HAlign.Right, "#,##0.00")

            GridSettingsColumns(grdStavke, "TOTAL", "Nabavna" & vbCrLf & "vrijednost", 80, 11, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, False)
            ' The four value columns from here to TOTAL_MPC pass Not _IS_MATERIJALNO in the
            ' position where QUANTITY and TOTAL pass True. For a material warehouse these columns
            ' therefore get False there and are set up differently from QUANTITY and TOTAL.
            GridSettingsColumns(grdStavke, "MARZA_IZNOS", "Marža" & vbCrLf & "vrijednost", 80, 12, Infragistics.Win.HAlign.Right, "#,##0.00", False, Not _IS_MATERIJALNO, 0, False, False, True, False)
            GridSettingsColumns(grdStavke, "TOTAL_VPC", "VP" & vbCrLf & "vrijednost", 80, 13, Infragistics.Win.HAlign.Right, "#,##0.00", False, Not _IS_MATERIJALNO, 0, False, False, True, False)

            GridSettingsColumns(grdStavke, "TOTAL_PDV", "Porez" & vbCrLf & "vrijednost", 80, 15, Infragistics.Win.HAlign.Right, "#,##0.00", False, Not _IS_MATERIJALNO, 0, False, False, True, False)
            GridSettingsColumns(grdStavke, "TOTAL_MPC", "MP" & vbCrLf & "vrijednost", 80, 16, Infragistics.Win.HAlign.Right, "#,##0.00", False, Not _IS_MATERIJALNO, 0, False, False, True, False)

            GridSettingsColumns(grdStavke, "DELETE", " ", 40, 20, Infragistics.Win.HAlign.Center, Nothing)

            ' At most one branch applies. Mode 2 is row-select only with no delete column. Entry
            ' mode, or edit mode when the RM_ALLOW_EDIT setting is on, opens the editable columns.
            ' Edit mode with the setting off leaves only OPIS editable. Any other mode value, such
            ' as 4, matches no branch and keeps the activation left by the column setup above.
            If m_mode = 2 Then
                'korisnik moze doci do detalja klikom na polje broj
                grdStavke.DisplayLayout.Override.CellClickAction = CellClickAction.RowSelect
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True

            ElseIf (m_mode = 3) Or ((m_mode = frm_MODE.PREGLED_I_EDIT) And My.Settings.RM_ALLOW_EDIT) Then
                grdStavke.DisplayLayout.Override.CellClickAction = CellClickAction.EditAndSelectText

                ' RABAT, DESCRIPTION_ADDITIONAL, OPIS, PRICE_ZAV, MARZA and PRICE_JED_PRODAJNI are
                ' not configured above, so they must already exist in the grid's bound band;
                ' otherwise Columns throws and the catch ends the setup.
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit

                grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("TOTAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                ' Retail unit price stays disabled even in edit mode, so the Tab loop in
                ' grdStavke_KeyDown steps past it.
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI_MPC").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled

                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_ZAV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit

                ' Whether margin can be typed comes from the global setting
                ' G_RM_POSTAVKE.MARZA_CHANGE, not from the mode.
                If Not G_RM_POSTAVKE.MARZA_CHANGE Then
                    grdStavke.DisplayLayout.Bands(0).Columns("MARZA").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                Else
                    grdStavke.DisplayLayout.Bands(0).Columns("MARZA").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                End If
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled

                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False

            ElseIf m_mode = frm_MODE.PREGLED_I_EDIT And Not My.Settings.RM_ALLOW_EDIT Then
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                ' OPIS is the only column left editable here; saving through the button or F5/F9
                ' is still allowed in this mode.
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("TOTAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI_MPC").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_ZAV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True

            End If

            ' The fixed add row at the top appears only in entry mode (3); viewing or editing an
            ' existing document cannot add lines through it.
            If m_mode = 3 Then
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
            Else
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
            End If
            ' BUTTON

            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ForeColor = Color.Red
            ' This caption replaces the single space passed to GridSettingsColumns for DELETE
            ' above.
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Header.Caption = "Izbriši"
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center

            ' OPIS and DESCRIPTION_ADDITIONAL become multi-line, with rows that grow to fit. This
            ' is why grdStavke_KeyDown leaves Enter and the arrow keys to the grid inside OPIS.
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

            ' Suggest mode with Contains filtering shows matches for any part of the typed name or
            ' code. grdStavke_KeyDown leaves Up and Down to the grid in these two columns so the
            ' suggestion list can be moved through.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1

            ' Turning off OS themes lets the grid draw with its own appearance settings, including
            ' the red bold DELETE cells, instead of the system theme.
            grdStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.False

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the creator of m_DODUMENT; with no document loaded, the access throws and the
    ''' exception message is shown instead.
    ''' </summary>
    Private Sub lblUserCreated_Click(sender As Object, e As EventArgs)
        Try
            ShowUserDetail(m_DODUMENT.USR_ID_CREATED)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Form-wide shortcuts: Esc closes, F6 switches to edit only from mode 2, F3 opens the article
    ''' list, F5 and F9 save except in mode 2, and any other key goes to ShowPrecaci. The handlers
    ''' are called with Nothing for sender and e, which btnEdit_Click and btnSave_Click do not read.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F6 Then
            If m_mode <> 2 Then Exit Sub
            btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            btnArticleList_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then

            If m_mode = 2 Then Exit Sub
            btnSave_Click(Nothing, Nothing)

        Else
            ShowPrecaci(e)
        End If

    End Sub
    ''' <summary>
    ''' Turns Enter and the arrow keys into cell-to-cell moves, then leaves edit mode so the new
    ''' cell is selected rather than being edited. Nothing happens in PREGLED_BEZ_EDIT mode or when
    ''' no row or cell is active.
    ''' </summary>
    Private Sub grdStavke_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdStavke.KeyDown
        If m_mode = frm_MODE.PREGLED_BEZ_EDIT Then Exit Sub

        If grdStavke.ActiveRow Is Nothing Then Exit Sub
        If grdStavke.ActiveCell Is Nothing Then Exit Sub

        ' Inside OPIS every key except Tab keeps its normal editing role, so Enter and the arrows
        ' work within the multi-line text.
        If grdStavke.ActiveCell.Column.Key = "OPIS" AndAlso e.KeyCode <> Keys.Tab Then
            e.Handled = False
        ElseIf e.KeyCode = Keys.Enter Then
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.NextCellByTab)
            grdStavke.PerformAction(UltraGridAction.ExitEditMode)

        ElseIf (e.KeyCode = Keys.Down) Then
            ' In NAZIV and CODE, Up and Down stay with the grid so they can move through the
            ' autosuggest list set up in SetDataGridAppearence_STAVKE.
            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
            Else
                e.Handled = True
                grdStavke.PerformAction(UltraGridAction.NextCellByTab)
                grdStavke.PerformAction(UltraGridAction.ExitEditMode)

            End If
        ElseIf e.KeyCode = Keys.Up Then
            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
            Else
                e.Handled = True
                grdStavke.PerformAction(UltraGridAction.PrevCellByTab)
                grdStavke.PerformAction(UltraGridAction.ExitEditMode)
            End If

        ElseIf e.KeyCode = Keys.Right Then
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.NextCell)
            grdStavke.PerformAction(UltraGridAction.ExitEditMode)
        ElseIf e.KeyCode = Keys.Left Then
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.PrevCell)
            grdStavke.PerformAction(UltraGridAction.ExitEditMode)

        ElseIf (e.KeyCode = Keys.Tab) Then
            ' Unlike the other keys, Tab moves and then enters edit mode, so the user lands in a
            ' cell ready to type.
            If m_mode = 2 Then Exit Sub
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.NextCell)
            grdStavke.PerformAction(UltraGridAction.EnterEditMode)

            ' After NextCell the new cell may not be editable, for example a disabled column.
            ' The loop keeps moving until a cell enters edit mode or NextCell reports there is no
            ' further cell.
            Dim oActiveCell As UltraGridCell = grdStavke.ActiveCell

            ' In edit mode, PRICE_JED_PRODAJNI_MPC and PRICE_JED_PRODAJNI are Disabled cells that
            ' this loop steps past one NextCell at a time.
            While Not oActiveCell Is Nothing AndAlso Not oActiveCell.IsInEditMode
                ' MOVE TO NEXT CELL, IF NO MORE EDDITABLE CELL - BREAK
                If Not grdStavke.PerformAction(UltraGridAction.NextCell) Then
                    Exit While
                End If
                ' ENTER EDIT MODE, A CELL THAT CANNOT BE EDITED STAYS OUT OF IT
                grdStavke.PerformAction(UltraGridAction.EnterEditMode)

                'SET ACTIVE CELL TO NEXT CELL
                oActiveCell = grdStavke.ActiveCell
            End While

        End If
    End Sub


    ''' <summary>
    ''' Order matters: SetData copies the form into m_DODUMENT first, so the quantity check and
    ''' ValidateFields see the user's current values. If Insert or Update throws, the message is
    ''' shown, ISChanged stays as it was and the form is not reloaded.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Me.SetData()

            If Not IsStavkeOK(m_DODUMENT) Then
                ' Answering Yes returns without saving so the quantities can be adjusted; No
                ' carries on and saves the negative quantities.
                If MessageBox.Show("Postoje stavke s negativnim iznosom za količinu!" & vbCrLf & "Želite li prilagoditi količine prije spremanja promjena? ", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
            End If

            If Not ValidateFields() Then
                Exit Sub
            End If


            ' Entry mode (3) inserts a new document; every other mode updates the existing one.
            If m_mode = 3 Then
                m_DODUMENT.Insert()
            Else
                m_DODUMENT.Update()
            End If
            ' ISChanged is public and set only after a successful insert or update, so code
            ' holding the form can tell whether data was written.
            ISChanged = True
            ' The form is reloaded from the same in-memory document, not reread by id as
            ' RefreshData does.
            LoadData(m_DODUMENT)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Both the button and F6 land here; SetMode is reached only when CanEdit_RM_Document allows
    ''' editing of m_DODUMENT.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        'NA FORMU FAKTURE IMA VISE UVJETA - msg box je dodan u funkciji da nema greske

        If Not CanEdit_RM_Document(m_DODUMENT, True) Then Exit Sub

        SetMode(frm_MODE.PREGLED_I_EDIT)
    End Sub
    ''' <summary>
    ''' In edit mode, Cancel throws away unsaved edits by reloading the document; in any other mode
    ''' it closes the form.
    ''' </summary>
    Private Sub btnCancel_Click_1(sender As Object, e As EventArgs) Handles btnCancel.Click
        If m_mode = frm_MODE.PREGLED_I_EDIT Then
            RefreshData()
        Else
            Me.Close()
        End If
    End Sub
    Public Sub RefreshData()
        Try
            ' A fresh RM_Document is built from the header id, so any unsaved changes held in
            ' m_DODUMENT are dropped.
            LoadData(New RM_Document(m_DODUMENT.DOC_ZAGLAVLJE_ID))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The one menu item clears whichever label opened the menu, either the warehouse or the
    ''' service order, by setting its id to 0 and blanking the text. Any other source control is
    ''' ignored, as is every click in mode 2.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click
        If m_mode = 2 Then Exit Sub
        Dim tsmi As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        Dim cms As ContextMenuStrip = DirectCast(tsmi.Owner, ContextMenuStrip)


        If cms.SourceControl.Equals(lblSKLADISTA) Then
            m_DODUMENT.SKLADISTE_ID = 0
            lblSKLADISTA.Text = ""
        ElseIf cms.SourceControl.Equals(lblSN) Then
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
    ''' Opens the warehouse list as a dialog; only an OK result with an active row changes the
    ''' document. The grid setup is then re-run because _IS_MATERIJALNO is recomputed from the new
    ''' SKLADISTE_ID.
    ''' </summary>
    Private Sub btnListaSkladista_Click(sender As Object, e As EventArgs) Handles btnListaSkladista.Click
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
            ' Disposed by hand because a form shown with ShowDialog is not disposed when it
            ' closes.
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Shared by two menu items: copies the text of whichever control opened the menu. Any error is
    ''' swallowed without a message.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim itemMenu As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            Dim menu As ContextMenuStrip = DirectCast(itemMenu.Owner, ContextMenuStrip)

            ' Passing False means the text is not kept on the clipboard after the application
            ' exits.
            Clipboard.SetDataObject(menu.SourceControl.Text, False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' InitializeComponent must run first so the form's controls exist before the local setting can
    ''' maximize the window.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        If G_Postavke_LOCAL.RM_FORM_MAXIMIZED Then
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub


    ''' <summary>
    ''' Printing works only in PREGLED_BEZ_EDIT mode. The report viewer is shown only when
    ''' RM_ISPIS_POCETNO_STANJE reports that it filled the local report for m_DODUMENT.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            If m_mode = frm_MODE.PREGLED_BEZ_EDIT Then
                Using frm As New frm_Report
                    If frm.RM_ISPIS_POCETNO_STANJE(frm.rptViewer.LocalReport, m_DODUMENT) Then
                        frm.ShowDialog()
                        ' A new worker replaces bwFileSave on each print and is started after the
                        ' preview dialog closes, while frm is still inside its Using block.
                        bwFileSave = New BackgroundWorker
                        bwFileSave.RunWorkerAsync()
                    End If
                End Using
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Storno follows the document's links. If another document has already storned this one, it
    ''' offers to open that document; if this document is itself a storno, it offers to open the
    ''' document it reverses. StornDocument is called only when neither link is set. For example,
    ''' with DOC_ZAGLAVLJE_STORNED_BY_ID = 57, Yes opens document 57 and No does nothing.
    ''' </summary>
    Private Sub btnStorn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStorn.Click
        Try
            If Not CanEdit_RM_Document(m_DODUMENT, False) Then Exit Sub
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                If MessageBox.Show("Dokument je već storniran dokumentom " & m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL & "!" & vbCrLf & "Želite li otvoriti stornirani račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
                End If
            ElseIf m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                If MessageBox.Show("Dokument je sam storno dokumenta!" & vbCrLf & "Želite li otvoriti račun koji je storniran ovim računom?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
                End If
            Else
                StornDocument(m_DODUMENT)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
