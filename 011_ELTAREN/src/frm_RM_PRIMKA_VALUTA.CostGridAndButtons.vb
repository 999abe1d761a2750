' Part of the form for one receipt document: it sets up the dependent-costs grid, maps keyboard
' shortcuts and Excel-like cell navigation in the items grid, and handles the save, edit, cancel
' and lookup buttons. All handlers share two pieces of state: m_mode (2 is read-only; 3 saves
' through Insert and any other mode through Update; 1 is set by btnEdit_Click) and the document
' object m_DODUMENT. Lookup dialogs write their choices into m_DODUMENT and mirror them into
' labels. Saving follows a fixed order: SetData, the redistribution check, ValidateFields, SetData
' again, Insert or Update, then LoadData to show the stored state.
Imports System.Windows.Forms.Control
Imports System.Linq
Imports Infragistics.Excel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports DRATATO

Imports System.Drawing.Printing

Partial Public Class frm_RM_PRIMKA_VALUTA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True after every successful Insert or Update in btnSave_Click and never reset here.
    ''' It is Public, so code outside the form can read it once the form has closed.
    ''' </summary>
    Public ISChanged As Boolean = False
    Private ART_LIST_SHOW_FIRST As Boolean = True
    Private FILTER_ACTIVE As Boolean = False

#Region "frm settings"

    ''' <summary>
    ''' First hides every band-0 column and makes it read-only and right-aligned. The
    ''' mod_GUI.GridSettingsColumns calls then configure OPIS, PART_OF_BILL, PRICE and DELETE, and
    ''' m_mode decides which of them can be edited. Columns PRICE, DELETE, OPIS and NAZIV must exist
    ''' in band 0. A missing column throws, the empty Catch swallows it, and the rest of the styling
    ''' is silently left unapplied.
    ''' </summary>
    Public Sub SetDataGridAppearence_TROSKOVI() 'za doc STAN
        Try
            grdZavisni.DisplayLayout.Appearance.BackColor = mod_Global.Var_Color_Mode_ReadOnly
            grdZavisni.DisplayLayout.Bands(0).HeaderVisible = False
            grdZavisni.DisplayLayout.Bands(0).ColHeadersVisible = True

            grdZavisni.DisplayLayout.Override.CellAppearance.BorderColor = Color.Black
            grdZavisni.DisplayLayout.Override.RowAppearance.BorderColor = Color.Black
            grdZavisni.DisplayLayout.Override.HeaderAppearance.BackColor = mod_Global.Var_Color_TitleBackground
            grdZavisni.DisplayLayout.Override.HeaderAppearance.BackColor2 = mod_Global.Var_Color_TitleBackground
            grdZavisni.DisplayLayout.Override.HeaderAppearance.ForeColor = mod_Global.Var_Color_FontColor
            grdZavisni.DisplayLayout.Override.RowSelectorAppearance.BackColor = mod_Global.Var_Color_TitleBackground
            grdZavisni.DisplayLayout.ScrollBarLook.Appearance.BackColor = mod_Global.Var_Color_TitleBackground
            grdZavisni.DisplayLayout.CaptionAppearance.BackColor = mod_Global.Var_Color_TitleBackground
            grdZavisni.DisplayLayout.CaptionAppearance.ForeColor = mod_Global.Var_Color_FontColor

            grdZavisni.DisplayLayout.Override.SelectedRowAppearance.BackColor = mod_Global.Var_Color_PanelBackground
            grdZavisni.DisplayLayout.Override.SelectedRowAppearance.BackColor2 = Color.NavajoWhite
            grdZavisni.DisplayLayout.Override.SelectedRowAppearance.ForeColor = Color.Black
            grdZavisni.DisplayLayout.Override.ActiveRowAppearance.ForeColor = Color.Black
            grdZavisni.DisplayLayout.Override.ActiveRowAppearance.BackColor = mod_Global.Var_Color_PanelBackground
            grdZavisni.DisplayLayout.Override.ActiveRowAppearance.BackColor2 = Color.NavajoWhite

            ' FontData.Bold takes a DefaultableBoolean, so the Boolean from the global edit font
            ' is mapped to True or False explicitly.
            grdZavisni.DisplayLayout.Override.HeaderAppearance.FontData.Bold = If(mod_Global.Var_Font_Mode_Edit.Bold, DefaultableBoolean.True, DefaultableBoolean.False)
            grdZavisni.DisplayLayout.Override.HeaderAppearance.FontData.Name = mod_Global.Var_Font_Mode_Edit.Name
            grdZavisni.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = mod_Global.Var_Font_Mode_Edit.SizeInPoints
            grdZavisni.DisplayLayout.Override.RowAppearance.ForeColor = Color.Black
            grdZavisni.DisplayLayout.Override.RowAppearance.BackColor = Color.Beige
            grdZavisni.DisplayLayout.Override.RowAppearance.BackColor2 = Color.Beige
            grdZavisni.DisplayLayout.Override.RowAppearance.BackGradientAlignment = GradientAlignment.Element
            grdZavisni.DisplayLayout.Override.RowAppearance.BackGradientStyle = GradientStyle.Vertical
            'Unbound grid (odnosno prazni grid)
            grdZavisni.DisplayLayout.Override.BorderStyleTemplateAddRow = UIElementBorderStyle.Inset


            ' Sets the default for every column before the named columns are configured, so any
            ' column not set up below stays hidden and uneditable.
            For Each col As UltraGridColumn In grdZavisni.DisplayLayout.Bands(0).Columns
                col.CellActivation = Activation.NoEdit
                col.CellAppearance.TextHAlign = HAlign.Right
                col.Header.Appearance.TextHAlign = HAlign.Right
                col.Hidden = True
            Next

            grdZavisni.DisplayLayout.Override.SummaryFooterCaptionVisible = DefaultableBoolean.False
            ' Summaries are cleared first so that calling this method again does not stack a
            ' second PRICE total.
            grdZavisni.DisplayLayout.Bands(0).Summaries.Clear()

            ' Footer total of PRICE. The format " #,##0.00" includes a leading space, so a total
            ' of 1234.5 is shown as " 1,234.50" in an en-US culture, aligned to the right.
            Dim ultraSummary As SummarySettings = grdZavisni.DisplayLayout.Bands(0).Summaries.Add(SummaryType.Sum, grdZavisni.DisplayLayout.Bands(0).Columns("PRICE"))
            ultraSummary.DisplayFormat = "{0: #,##0.00}"
            ultraSummary.Appearance.FontData.Bold = DefaultableBoolean.True
            ultraSummary.SummaryPosition = SummaryPosition.Right  'mogući SummaryPosition.UseSummaryPositionColumn ili left , center
            ultraSummary.Appearance.TextHAlign = HAlign.Right
            ultraSummary.Appearance.TextTrimming = TextTrimming.None
            ultraSummary.Appearance.TextVAlign = VAlign.Default

            mod_GUI.GridSettingsColumns(grdZavisni, "OPIS", "Opis", 200, DRATATO.mod_Global.UltraGridColumnType.TextType, HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(grdZavisni, "PART_OF_BILL", "Dio ulaznog računa", 80, DRATATO.mod_Global.UltraGridColumnType.CheckType, HAlign.Right, Nothing)
            ' The PRICE caption appends the ISO code of the base currency from the database
            ' settings, because costs are entered in that currency.
            mod_GUI.GridSettingsColumns(grdZavisni, "PRICE", "Cijena (" + mod_Global.G_Postavke_DB.BASE_VALUTA_ISO + ")", 100, DRATATO.mod_Global.UltraGridColumnType.DecimalType, HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdZavisni, "DELETE", " ", 40, DRATATO.mod_Global.UltraGridColumnType.TextBtnEditType, HAlign.Center, Nothing)

            ' Read mode turns off the add row and hides DELETE. Modes 1 and 3 add a template row
            ' at the bottom and make the description, price and part-of-bill columns editable. Any
            ' other mode value leaves all cells NoEdit.
            If m_mode = 2 Then '2- read
                grdZavisni.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
                grdZavisni.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
            ElseIf m_mode = 3 Or m_mode = 1 Then
                grdZavisni.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
                grdZavisni.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
                grdZavisni.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Activation.AllowEdit
                grdZavisni.DisplayLayout.Bands(0).Columns("PART_OF_BILL").CellActivation = Activation.AllowEdit
                grdZavisni.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
            End If
            grdZavisni.DisplayLayout.Bands(0).ColHeaderLines = 2
            ' Shows DELETE as a button cell; clicks on it raise ClickCellButton, which
            ' grdZavisni_ClickCellButton handles.
            grdZavisni.DisplayLayout.Bands(0).Columns("DELETE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            grdZavisni.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
            grdZavisni.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdZavisni.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ForeColor = Color.Red
            grdZavisni.DisplayLayout.Bands(0).Columns("DELETE").Header.Caption = "Izbriši"
            grdZavisni.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center

            ' OPIS is multi-line with free row sizing, so a long description makes its row taller
            ' instead of being cut off.
            grdZavisni.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdZavisni.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            grdZavisni.DisplayLayout.Bands(0).Columns("OPIS").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            grdZavisni.DisplayLayout.Bands(0).Columns("OPIS").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            grdZavisni.DisplayLayout.Bands(0).Columns("NAZIV").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdZavisni.DisplayLayout.Bands(0).Columns("NAZIV").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            ' NAZIV suggests matches that contain the typed text anywhere, not only at the start.
            grdZavisni.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdZavisni.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            grdZavisni.DisplayLayout.Override.RowSpacingBefore = 0
            grdZavisni.DisplayLayout.Override.RowSpacingAfter = 1
            'Configures the grid to not apply an OS theme to the display of the columns headers, row hearders and summaries
            grdZavisni.UseOsThemes = Infragistics.Win.DefaultableBoolean.False

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblUserCreated_Click(sender As Object, e As EventArgs)
        Try
            DRATATO.mod_Functions.ShowUserDetail(m_DODUMENT.USR_ID_CREATED)
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form. F6 switches to edit only from read mode. F3 opens the article list.
    ''' F9 or F5 save unless the form is read-only. Every other key goes to
    ''' mod_Functions.ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F6 Then
            If m_mode <> 2 Then Exit Sub
            Me.btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            btnArticleList_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then
            If m_mode = 2 Then Exit Sub
            Me.btnSave_Click(Nothing, Nothing)
        Else
            mod_Functions.ShowPrecaci(e)
        End If
    End Sub


    ''' <summary>
    ''' Replaces the items grid's default keys with spreadsheet-style movement: each move also puts
    ''' the target cell into edit mode. Any exception ends the handler without a message.
    ''' </summary>
    Private Sub grdStavke_KeyDown(sender As Object, e As KeyEventArgs) Handles grdStavke.KeyDown
        Try
            ' Keys in filter-row cells keep their default behaviour, so typing a filter is not
            ' turned into navigation.
            If grdStavke.ActiveCell IsNot Nothing AndAlso grdStavke.ActiveCell.IsFilterRowCell Then Exit Sub
            If grdStavke.ActiveRow IsNot Nothing Then
                ' With a row active but no cell, NAZIV becomes the active cell, so the column-key
                ' checks below always have a cell to read.
                If grdStavke.ActiveCell Is Nothing Then grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("NAZIV")
                '********************************************************************************************************************************************8
                'zaštita da se u slučaju da je u editModu-u OPIS warning ili ništa ( ne pusti dalje na druge kolone)
                If grdStavke.ActiveCell.Column.Key = "OPIS" AndAlso e.KeyCode <> Keys.Tab Then
                    e.Handled = False
                    Exit Sub
                End If
                '**********************************************************************************************************************************************
                If e.KeyCode = Keys.Enter Then
                    e.Handled = True
                    ' Enter on the DELETE cell marks the row DELETED instead of removing it, then
                    ' recalculates the document totals so they exclude it.
                    If grdStavke.ActiveCell.Column.Key = "DELETE" Then
                        grdStavke.ActiveRow.Cells("DELETED").Value = True
                        Recalculate_Document_Data()
                        grdStavke.Focus()
                    Else
                        grdStavke.PerformAction(UltraGridAction.BelowCell)
                        grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                        ' Moving down onto the add row calls EnterEditModeOnAddRow to start entry
                        ' of a new item there.
                        If grdStavke.ActiveRow.IsAddRow Then Me.EnterEditModeOnAddRow()
                    End If

                ElseIf e.KeyCode = Keys.Down Then
                    ' Up and Down in NAZIV or CODE are not handled here, so the grid or editor
                    ' keeps its own arrow handling in those columns.
                    If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                        e.Handled = False
                        Exit Sub
                    Else
                        e.Handled = True
                        grdStavke.PerformAction(UltraGridAction.BelowCell)
                        grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                        If grdStavke.ActiveRow.IsAddRow Then Me.EnterEditModeOnAddRow()
                    End If

                ElseIf e.KeyCode = Keys.Up Then
                    If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                        e.Handled = False
                        Exit Sub
                    Else
                        e.Handled = True
                        grdStavke.PerformAction(UltraGridAction.AboveCell)
                        grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                    End If

                ElseIf e.KeyCode = Keys.Right Then
                    e.Handled = True
                    grdStavke.PerformAction(UltraGridAction.NextCellByTab)
                    grdStavke.PerformAction(UltraGridAction.EnterEditMode)

                ElseIf e.KeyCode = Keys.Left Then
                    e.Handled = True
                    grdStavke.PerformAction(UltraGridAction.PrevCellByTab)
                    grdStavke.PerformAction(UltraGridAction.EnterEditMode)

                ElseIf e.KeyCode = Keys.Tab Then
                    ' In read mode Tab keeps the grid's default behaviour.
                    If m_mode = 2 Then Exit Sub
                    e.Handled = True
                    grdStavke.PerformAction(UltraGridAction.NextCellByTab)
                    grdStavke.PerformAction(UltraGridAction.EnterEditMode)

                    ' Keeps tabbing until a cell actually enters edit mode, which skips NoEdit
                    ' cells. The loop stops when NextCellByTab returns False, for example at the
                    ' last cell, so it cannot run forever.
                    Dim selectedCell As UltraGridCell = grdStavke.ActiveCell
                    While selectedCell IsNot Nothing AndAlso selectedCell.IsInEditMode = False
                        If grdStavke.PerformAction(UltraGridAction.NextCellByTab) = False Then Exit While
                        grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                        selectedCell = grdStavke.ActiveCell
                    End While
                End If
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' SetData runs before the redistribution check so that the check sees the current control
    ''' values. It runs again after ValidateFields, before the document is written.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            SetData()
            ' When the dependent costs do not match what was spread over the items, the user is
            ' asked a Yes/No question. Yes cancels the save and No continues with the save anyway.
            If IS_ZvisniTrosak_Redistributed() = False Then
                If MessageBox.Show("Ukupna vrijednost zavisnih troškova nije jednaka raspodjeli po stavkama." & vbCrLf & "Zavisne troškove možete preraspodjeliti preko botuna 'Raspodjeli po stavkama' ili ručno." & vbCrLf & "Žeite li odustati od snimanja te preraspodjeliti zavisne troškove?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then Return
            End If
            If ValidateFields() Then
                SetData()
                'PASSING DATA TO Object
                If m_mode = 3 Then m_DODUMENT.Insert() Else m_DODUMENT.Update()
                ISChanged = True
                ' Reloads from the same object after the write, so values changed during the save,
                ' such as the document number, are shown.
                LoadData(m_DODUMENT) 'za slučaj da je bio resetiran broj dokumenta
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' mod_Functions.CanEdit_RM_Document may refuse, and then the form stays in its current
        ' mode. Otherwise SetMode(1) switches to edit.
        If mod_Functions.CanEdit_RM_Document(m_DODUMENT, True) = False Then Exit Sub
        SetMode(1)
    End Sub


    ''' <summary>
    ''' In edit mode, Cancel throws away unsaved changes by reloading the document. In any other
    ''' mode, including a new document, it closes the form.
    ''' </summary>
    Private Sub btnCancel_Click_1(sender As Object, e As EventArgs) Handles btnCancel.Click
        If m_mode = 1 Then
            RefreshData()
        Else
            Me.Close()
        End If
    End Sub

    Public Sub RefreshData()
        Try
            ' Builds a new RM_Document from DOC_ZAGLAVLJE_ID, so the form shows the stored record
            ' rather than the edited in-memory object.
            LoadData(New RM_Document(m_DODUMENT.DOC_ZAGLAVLJE_ID))
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears whichever lookup label opened the context menu, found through SourceControl.
    ''' Warehouse and company ids become 0, and the contact id becomes Nothing. The sender must be a
    ''' ToolStripMenuItem owned by a ContextMenuStrip; otherwise the casts throw, and this handler
    ''' has no Try to catch it.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click
        If m_mode = 2 Then Exit Sub
        Dim toolMenu As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim menu As ContextMenuStrip = CType(toolMenu.Owner, ContextMenuStrip)
        If menu.SourceControl.Equals(lblSKLADISTA) Then
            m_DODUMENT.SKLADISTE_ID = 0
            lblSKLADISTA.Text = ""
        ElseIf menu.SourceControl.Equals(lblCompany) Then
            m_DODUMENT.COMPANY_ID = 0
            lblCompany.Text = ""
        ElseIf menu.SourceControl.Equals(lblContact) Then
            m_DODUMENT.CONTACT_ID = Nothing
            lblContact.Text = ""
        End If
    End Sub

    Private Sub btnPrintPreview_Click(sender As Object, e As EventArgs)
        Try

            If m_mode = 2 Then
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The warehouse is copied only when the dialog returns OK and has an active row. After a
    ''' change, SetDataGridAppearence_STAVKE runs again to rebuild the items grid layout.
    ''' </summary>
    Private Sub btnListaSkladista_Click(sender As Object, e As EventArgs) Handles btnListaSkladista.Click
        Try
            Dim list As New frm_RM_SkladisteLista(True, 3)
            If list.ShowDialog = Windows.Forms.DialogResult.OK Then
                If list.grdItems.ActiveRow IsNot Nothing Then
                    m_DODUMENT.SKLADISTE_NAME = list.CHOSED_NAME
                    m_DODUMENT.SKLADISTE_ID = list.CHOSED_ID

                    lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
                    SetDataGridAppearence_STAVKE()
                End If
            End If
            ' Dispose is skipped if an exception is thrown earlier in the Try block.
            list.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Copies the text of the control that opened the menu. Passing False to SetDataObject means
    ''' the data is not kept on the clipboard after the application exits. Errors are ignored
    ''' without a message.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim toolMenu As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim menu As ContextMenuStrip = CType(toolMenu.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(menu.SourceControl.Text, False)
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Only a company id above zero is accepted. The contact is cleared, because a contact chosen
    ''' earlier may belong to a different company.
    ''' </summary>
    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try
            Dim listFrm = New DRATATO.frm_BASE_CompanyList(CompanyType.Ustanova, True, False)
            If listFrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If listFrm.CHOSED_COMPANY_ID > 0 Then
                    m_DODUMENT.COMPANY_NAME = listFrm.CHOSED_COMPANY_NAME
                    lblCompany.Text = listFrm.CHOSED_COMPANY_NAME
                    m_DODUMENT.COMPANY_ID = listFrm.CHOSED_COMPANY_ID
                    lblContact.Text = ""
                    m_DODUMENT.CONTACT_ID = Nothing
                End If
            End If
            listFrm.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try
            ' The contact list is opened for the document's current company. Choosing a contact
            ' also replaces the company with that contact's company, so the two always match.
            Dim listFrm = New DRATATO.frm_BASE_ContactList(m_DODUMENT.COMPANY_ID, m_DODUMENT.COMPANY_NAME, True)
            If listFrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Guid.Empty means no contact was chosen, and then the document is left unchanged.
                If listFrm.CHOSED_CONTACT_ID <> Guid.Empty Then
                    m_DODUMENT.CONTACT_NAME = listFrm.CHOSED_CONTACT_NAME
                    lblContact.Text = listFrm.CHOSED_CONTACT_NAME
                    m_DODUMENT.CONTACT_ID = listFrm.CHOSED_CONTACT_ID

                    m_DODUMENT.COMPANY_NAME = listFrm.CHOSED_COMPANY_NAME
                    lblCompany.Text = listFrm.CHOSED_COMPANY_NAME
                    m_DODUMENT.COMPANY_ID = listFrm.CHOSED_COMPANY_ID
                End If
            End If
            listFrm.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Users without the USR_CAN_ADMINISTRATE_PRIMKE right who are not admins get a message, and
    ''' the form is disposed before InitializeComponent runs. Otherwise the form is built and
    ''' maximized when the local RM_FORM_MAXIMIZED setting is on.
    ''' </summary>
    Public Sub New()
        If Not (DRATATO.mod_Global.G_Korisnik_Logged.USR_CAN_ADMINISTRATE_PRIMKE Or DRATATO.mod_Global.G_Korisnik_Logged.IsAdmin) Then
            MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            MyBase.Dispose()
        Else
            InitializeComponent()
            If DRATATO.mod_Global.G_Postavke_LOCAL.RM_FORM_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
        End If
    End Sub


    ''' <summary>
    ''' A delete click only flags the cost row DELETED instead of removing it. Focus moves back to
    ''' the grid, and UpdateData then commits that pending change to the bound data source. Errors
    ''' are swallowed without a message.
    ''' </summary>
    Private Sub grdZavisni_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdZavisni.ClickCellButton
        Try
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
                grdZavisni.Focus()
                grdZavisni.UpdateData()
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
