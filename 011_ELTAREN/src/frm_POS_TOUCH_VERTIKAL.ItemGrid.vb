' Handles the item grid of a touch-screen bill form and the status labels around it. Edits in
' numeric cells are pushed through SetRow, which rebuilds the row, and then Recalculate_Bill,
' which re-totals the bill. Article cells are resolved either by a direct lookup on the typed text
' or from the column's value list, depending on FIN_NOT_USE_ARTICALS_VALUE_LIST.
' SetDataGridAppearence fixes column activation, sizing, captions and autocomplete each time the
' grid layout initializes. DisplayFiskalizacijaInfo builds four status texts with error flags and,
' when AUTO_UNFISCAL_CHECK is set, starts a fresh bwUnsigned background worker.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.Mod_Main
Imports System.ComponentModel
Partial Public Class frm_POS_TOUCH_VERTIKAL
    Inherits System.Windows.Forms.Form

#Region "Grid Events"


    ''' <summary>
    ''' Dispatches on the edited column's key. Quantity, discount, package, and price columns
    ''' rebuild the row with SetRow and then re-total with Recalculate_Bill. Name, code, and barcode
    ''' columns resolve an article into the row. OPIS and ORDER only adjust row size or sort
    ''' position.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try
            ' While IsBussy is set the handler does nothing, so cell values written during that
            ' time trigger no row rebuild or recalculation.
            If IsBussy Then Exit Sub

            '" QUANTITY,PAK_NUM,MPC_RABAT,MPC fix
            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PAK_NUM" Or e.Cell.Column.Key = "MPC_RABAT" Or e.Cell.Column.Key = "MPC" Then
                ' An emptied numeric cell is stored as 0 so the branches below never see a blank
                ' value in these five columns.
                If e.Cell.Text = "" Then e.Cell.Value = 0
            End If

            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Then
                ' Non-numeric, non-empty text in QUANTITY or RABAT leaves the row and the bill
                ' totals untouched.
                If IsNumeric(e.Cell.Text) Then
                    ' A row without an article ID, such as a fresh add row, skips SetRow, but the
                    ' bill is still re-totalled.
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        If e.Cell.Column.Key = "QUANTITY" Then
                            ' The absolute value is compared, so the limit works in both
                            ' directions: with FIN_MAX_COUNT at 1000, both 1500 and -1500 are
                            ' reset to 1 after the message.
                            If Math.Abs(e.Cell.Value) > G_Postavke_DB.FIN_MAX_COUNT Then
                                MessageBox.Show("Nedozvoljena količina!" & vbCrLf & "Količina je postavljena na 1", "Info", MessageBoxButtons.OK)
                                e.Cell.Value = 1
                            End If
                        End If
                        ' Every numeric branch passes Nothing as the article and 1 as the fourth
                        ' argument. Branches differ only in their Boolean flags: the third is True
                        ' for MPC_RABAT, the fifth for MPC, and the sixth for PAK_NUM.
                        SetRow(e.Cell.Row, Nothing, False, 1, False, False, -1)
                    End If

                    Recalculate_Bill()
                Else
                    ' The empty-text case is handled the same way as a typed zero.
                    If e.Cell.Text = "" Then
                        e.Cell.Value = 0
                        SetRow(e.Cell.Row, Nothing, False, 1, False, False, -1)
                        Recalculate_Bill()
                    End If
                End If
            ElseIf e.Cell.Column.Key = "PAK_NUM" Then
                If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                    SetRow(e.Cell.Row, Nothing, False, 1, False, True, -1)
                End If
                Recalculate_Bill()
            ElseIf e.Cell.Column.Key = "MPC_RABAT" Then
                If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                    SetRow(e.Cell.Row, Nothing, True, 1, False, False, -1)
                End If
                Recalculate_Bill()
            ElseIf e.Cell.Column.Key = "MPC" Then
                If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                    SetRow(e.Cell.Row, Nothing, False, 1, True, False, -1)
                End If
                Recalculate_Bill()
            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Or e.Cell.Column.Key = "ART_BAR_KOD" Then
                Dim l_Row As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row
                Dim l_artikal_id As Integer
                Dim l_Artical As FIN_Artical = Nothing

                ' Two resolution modes. Without a value list, the typed text is looked up
                ' directly. With one, the article comes from the selected list item.
                If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                    Dim l_Text As String = e.Cell.Value
                    ' Starts at 1 and is passed to the barcode lookup, then used as the quantity
                    ' when the row is filled.
                    Dim l_data_value As Double = 1

                    ' Only CODE and ART_BAR_KOD are looked up here. For NAZIV in this mode
                    ' l_Artical stays Nothing, so the not-found path below runs.
                    If e.Cell.Column.Key = "CODE" Then
                        l_Artical = GetArtical(0, l_Text, "", m_Bill.SKLADISTE_ID, False, 1)
                    ElseIf e.Cell.Column.Key = "ART_BAR_KOD" Then
                        l_Artical = GetArtical(0, "", l_Text, m_Bill.SKLADISTE_ID, False, l_data_value)
                    End If

                    If Not l_Artical Is Nothing Then
                        ' Articles flagged ART_ASK_QUANTITY prompt for a quantity. If the dialog
                        ' is cancelled the row is not filled. The dialog is disposed either way.
                        If l_Artical.ART_ASK_QUANTITY Then
                            Dim frm As New DRATATO.frm_HELP_NUMERIC_orig("Unesite željenu količinu!", 1, True, 2, False)
                            If frm.ShowDialog() = DialogResult.OK Then
                                SetRow(l_Row, l_Artical, False, frm.CHOSED_VALUE, False, False, -1)
                            End If
                            frm.Dispose()
                        Else
                            SetRow(l_Row, l_Artical, False, l_data_value, False, False, -1)
                        End If
                    Else
                        ' When nothing is found, the cell leaves edit mode. For a barcode, the
                        ' article list is opened with the typed text so the user can pick
                        ' manually.
                        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)

                        If e.Cell.Column.Key = "ART_BAR_KOD" Then
                            OpenArticalList(True, 3, l_Text, 4)
                        End If
                    End If
                Else
                    Dim l_base_imput As BASE_IMPUT

                    With e.Cell.Column.ValueList
                        ' With no selected item the handler exits at once, skipping recalculation
                        ' and the deferred edit-mode call at the end.
                        If .SelectedItemIndex > -1 Then
                            l_base_imput = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)
                            l_artikal_id = l_base_imput.ID

                            ' An ID of 0 leaves l_Artical as Nothing, so SetRow is called without
                            ' an article and the edit-mode call below is queued.
                            If l_artikal_id <> 0 Then
                                ' The warehouse-aware constructor is used under the same setting
                                ' that shows the QUANTITY_SKL column, so stock is loaded only when
                                ' it can be displayed.
                                If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then
                                    l_Artical = New FIN_Artical(l_artikal_id, m_Bill.SKLADISTE_ID)
                                Else
                                    l_Artical = New FIN_Artical(l_artikal_id)
                                End If
                            End If
                        ElseIf .SelectedItemIndex = -1 Then
                            Exit Sub
                        End If
                    End With

                    SetRow(l_Row, l_Artical, False, 1, False, False, -1)
                    Recalculate_Bill()
                    e.Cell.Row.PerformAutoSize()
                End If

                ' Runs in both resolution modes, after the row has been filled or left empty.
                Recalculate_Bill()
                e.Cell.Row.PerformAutoSize()

                ' BeginInvoke queues the call until this event handler and the grid's own
                ' processing have returned, so edit mode is entered after the current update
                ' finishes.
                If l_Artical Is Nothing Then
                    grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
                End If

            ElseIf e.Cell.Column.Key = "OPIS" Then
                ' OPIS is multi-line with AutoFree row sizing, so the row is resized to fit
                ' wrapped text.
                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' Moves the row to its place under the current sort once its ORDER value changes.
                e.Cell.Row.RefreshSortPosition()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' CellChange fires while the user types. In lookup mode, typing in NAZIV, or in CODE when
    ''' ARTICAL_SIFRA_SEARCH_INDEX is 0, opens the article list with the typed text instead of
    ''' searching inline.
    ''' </summary>
    Private Sub grdStavke_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.CellChange
        Try
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                If IsBussy Then Exit Sub
                If e.Cell.Column.Key = "NAZIV" Then
                    If e.Cell.IsInEditMode Then
                        Dim l_Text As String = e.Cell.Text

                        ' The cell is cleared first so the partial text does not stay in the row
                        ' after the list opens.
                        e.Cell.Value = ""
                        OpenArticalList(True, 2, l_Text, 4)
                    End If
                ElseIf e.Cell.Column.Key = "CODE" And G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0 Then
                    If e.Cell.IsInEditMode Then
                        Dim l_Text As String = e.Cell.Text

                        e.Cell.Value = ""
                        ' Uses the same call as the NAZIV branch but with 1 instead of 2 as the
                        ' second argument.
                        OpenArticalList(True, 1, l_Text, 4)
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the user in the cell after invalid input instead of discarding the edit and moving on.
    ''' </summary>
    Private Sub grdStavke_CellDataError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try
            e.StayInEditMode = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Cells in the DELETE button column remove the active item. Any exception here is swallowed
    ''' without a message.
    ''' </summary>
    Private Sub grdStavke_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try
            If e.Cell.Column.Key = "DELETE" Then
                Option_ActiveStavkaDelete()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' InitializeLayout runs whenever the grid layout is initialized, for example on binding, so
    ''' the full appearance is reapplied each time.
    ''' </summary>
    Private Sub grdStavke_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            Call SetDataGridAppearence()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SetDataGridAppearence()
        Try
            GridSettingsColors(Me.grdStavke, True)

            ' Two header lines are needed for captions that contain vbCrLf, such as the RABAT and
            ' MPC_RABAT captions set below.
            Me.grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2

            'this is allow the edit of all cels
            Me.grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            'enable the add new row
            Me.grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.None
            ' Shows the grid's add row so new items can be entered at the bottom.
            Me.grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
            '
            'Activation
            '
            Me.grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            Me.grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            Me.grdStavke.DisplayLayout.Bands(0).Columns("PAK_NUM").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            Me.grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit

            ' Both settings of MANUAL_RABAT_CHANGE leave MPC_RABAT and RABAT non-editable here.
            If varConfig_FISKALIZACIJA.MANUAL_RABAT_CHANGE Then
                Me.grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                Me.grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            Else
                Me.grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit 'PREBACENJE POPUSTA NA CIJENU
                Me.grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit 'PREBACENJE POPUSTA NA CIJENU
            End If

            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit

            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
            ' The Button style turns DELETE cells into clickable buttons whose clicks reach
            ' grdStavke_ClickCellButton.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button

            Me.grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center

            '
            'ROW sizing and autowrap
            '
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            ' AutoFree row sizing together with CellMultiLine lets each row grow independently.
            ' The PerformAutoSize calls in the update handler depend on this.
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            Me.grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            Me.grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            Me.grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            Me.grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            ' The optional trailing arguments carry a per-column visibility setting from local
            ' settings, such as SHOW_BAR_KOD or Show_SIFRA. Columns called without them use the
            ' helper's defaults.
            mod_GUI.GridSettingsColumns(Me.grdStavke, "ART_BAR_KOD", "Bar kod", 100, 0, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.SHOW_BAR_KOD, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "CODE", "Šifra", 100, 1, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_SIFRA, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "NAZIV", "Artikal", 200, 2, Infragistics.Win.HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "OPIS", "Opis", 200, 3, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_OPIS, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "JED_MJERE", "Jed.", 50, 5, Infragistics.Win.HAlign.Left, Nothing)
            ' The stock column appears only when both conditions hold: m_mode equals 3 and
            ' FIN_SHOW_SKLADISTE_STANJE_ON_INSERT is set.
            mod_GUI.GridSettingsColumns(Me.grdStavke, "QUANTITY_SKL", "Kol." & vbCrLf & "na skladištu", 40, 6, Infragistics.Win.HAlign.Right, "#,##0.##", False, m_mode = 3 And G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT, 0, False, False, False, False)
            ' Quantity allows three decimals, while prices use up to two and TOTAL_MPC always
            ' shows exactly two.
            mod_GUI.GridSettingsColumns(Me.grdStavke, "QUANTITY", "Kol.", 40, 7, Infragistics.Win.HAlign.Right, "#,##0.###")
            mod_GUI.GridSettingsColumns(Me.grdStavke, "PAK_NUM", "Pakiranja", 50, 8, Infragistics.Win.HAlign.Right, "#,##0.##", False, G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_BILL, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "MPC", "MPC", 50, 9, Infragistics.Win.HAlign.Right, "#,##0.##")
            mod_GUI.GridSettingsColumns(Me.grdStavke, "RABAT", "Rabat" & vbCrLf & "(%)", 50, 10, Infragistics.Win.HAlign.Right, "#,##0.##", False, G_Postavke_LOCAL.Show_Rabat, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "MPC_RABAT", "MPC" & vbCrLf & "- rabat", 50, 11, Infragistics.Win.HAlign.Right, "#,##0.##", False, G_Postavke_LOCAL.Show_Rabat, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "PDV", "PDV", 40, 12, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_PDV, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(Me.grdStavke, "TOTAL_MPC", "Iznos", 60, 13, Infragistics.Win.HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(Me.grdStavke, "DELETE", "Izbriši", 30, 14, Infragistics.Win.HAlign.Center, Nothing, True, False, 0, False, False, False, False)

            '
            '------ It em autocomplete properties ------------ 
            '
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            ' Contains filtering suggests every entry that includes the typed text anywhere, e.g.
            ' "ab" matches both "abc" and "cab".
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains


            Me.grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            Me.grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            Me.grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            Me.grdStavke.DisplayLayout.Override.RowSpacingAfter = 1

            ' With OS themes off, the grid draws with its own appearance settings instead of the
            ' system theme.
            grdStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "Functions"
    ''' <summary>
    ''' The header shows the business premises name. When that name is empty it falls back to the
    ''' company name. Errors are ignored silently.
    ''' </summary>
    Public Sub DisplayTitleCaptation()
        Try
            If G_POSLOVNI_PROSTOR_MP.NAZIV_POSLOVNOG_PROSTORA = "" Then
                Me.lbl_Maloprodaja_Name.Text = G_Postavke_DB.COMPANY.CompanyName
            Else
                Me.lbl_Maloprodaja_Name.Text = G_POSLOVNI_PROSTOR_MP.NAZIV_POSLOVNOG_PROSTORA
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds four status texts, each paired with an error flag for SetFiskalizacijaInfo. They
    ''' cover whether fiscalization is active, whether the certificate has an error message, whether
    ''' a premises label is set, and whether a payment device label is set.
    ''' </summary>
    Public Sub DisplayFiskalizacijaInfo()
        Try
            Dim l_info_text As String = ""
            Dim l_is_error_t1 As Boolean

            If G_Postavke_DB.FIN_FISKAL_ACTIVE Then
                l_info_text = mod_Language.frmMAIN_Fisk & ": " & mod_Language.frmMAIN_DA
                ' An empty certificate error message counts as OK, and any text at all marks the
                ' certificate line as an error.
                l_is_error_t1 = False
            Else
                l_info_text = mod_Language.frmMAIN_Fisk & ": " & mod_Language.frmMAIN_NE
                l_is_error_t1 = True
            End If

            Dim l_info_text_t2 As String = ""
            Dim l_is_error_t2 As Boolean

            If G_CERTIFIKAT.v_ERROR_Msg = "" Then
                l_info_text_t2 = mod_Language.frmMAIN_CERT_OK
                l_is_error_t2 = False
            Else
                l_info_text_t2 = mod_Language.frmMAIN_CERT_ERROR
                l_is_error_t2 = True
            End If

            Dim l_info_text_t3 As String
            Dim l_is_error_t3 As Boolean

            If G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora = "" Then
                l_info_text_t3 = mod_Language.frmMAIN_POSL_PROSTOR & " -"
                l_is_error_t3 = True
            Else
                l_info_text_t3 = mod_Language.frmMAIN_POSL_PROSTOR & " " & G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
                l_is_error_t3 = False
            End If

            Dim l_info_text_t4 As String
            Dim l_is_error_t4 As Boolean

            If G_NAPLATNI_UREDJAJ_MP.OZNAKA = "" Then
                l_info_text_t4 = mod_Language.frmMAIN_NAP_UREDAJ & " -"
                l_is_error_t4 = True
            Else
                l_info_text_t4 = mod_Language.frmMAIN_NAP_UREDAJ & " " & G_NAPLATNI_UREDJAJ_MP.OZNAKA
                l_is_error_t4 = False
            End If
            ' SLJEDIVOST is appended to the device line whether or not a device label is set.
            l_info_text_t4 = l_info_text_t4 & "    " & mod_Language.frmMAIN_SLIJ & " " & G_POSLOVNI_PROSTOR_MP.SLJEDIVOST

            Call SetFiskalizacijaInfo(l_info_text, l_is_error_t1, l_info_text_t2, l_is_error_t2, l_info_text_t3, l_is_error_t3, l_info_text_t4, l_is_error_t4)

            lblUnfiscal.Visible = varConfig_FISKALIZACIJA.AUTO_UNFISCAL_CHECK
            ' The progress handler is called directly with Nothing for both arguments, so it must
            ' not rely on sender or event data.
            bwUnsigned_ProgressChanged(Nothing, Nothing)

            ' The background check runs only when the same setting that shows lblUnfiscal is
            ' enabled.
            If varConfig_FISKALIZACIJA.AUTO_UNFISCAL_CHECK Then
                StartUnsignedThread()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "BGW"
    Public Sub StartUnsignedThread()
        Try
            ' A worker that is still running is not awaited. The field is simply repointed to a
            ' new worker.
            If bwUnsigned.IsBusy Then bwUnsigned = Nothing
            bwUnsigned = New System.ComponentModel.BackgroundWorker
            ' WorkerReportsProgress must be True, or ReportProgress calls from the worker throw
            ' instead of reaching the progress handler.
            bwUnsigned.WorkerReportsProgress = True
            bwUnsigned.RunWorkerAsync(Nothing)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region


End Class
