' Drives the item grid of the touch POS bill and the fiscalization status line above it. When a
' grid cell is edited, the matching column branch re-runs SetRow on that row and then
' Recalculate_Bill, so row totals are refreshed before the bill total. Articles reach a row in one
' of two ways: a code or barcode search, or a pick from the column's value list. The local setting
' FIN_NOT_USE_ARTICALS_VALUE_LIST chooses which is used. Grid layout is applied whenever the grid
' initializes its layout, and the fiscalization labels are built from global state before the
' background check for unsigned bills is restarted. The shared IsBussy flag turns the edit
' handlers off while it is set.
Imports DRATATO
Imports System.Drawing.Text.PrivateFontCollection
Imports DRATATO.Mod_GUI
Imports System.Drawing.Printing
Imports ELTAREN.mod_Global_FIN
Imports System.Net.Mail
Imports ELTAREN.FiskalizacijaLib
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinSchedule
Imports System.Net.Http
Imports System.Runtime.CompilerServices
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_POS_TOUCH
    Inherits System.Windows.Forms.Form

#Region "  GRID  "

    ''' <summary>
    ''' Runs after a cell's value is committed. It dispatches on the column key and, for every
    ''' numeric or article column, finishes by calling Recalculate_Bill.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try
            ' While IsBussy is set the handler does nothing, so cell writes made during that time
            ' cause no row or bill recalculation.
            If IsBussy Then Exit Sub

            ' An emptied numeric cell is stored as 0 rather than left blank, so the later SetRow
            ' and Recalculate_Bill calls read a number.
            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PAK_NUM" Or e.Cell.Column.Key = "MPC_RABAT" Or e.Cell.Column.Key = "MPC" Then
                If e.Cell.Text = "" Then e.Cell.Value = 0
            End If

            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Then
                ' Text that is neither numeric nor empty falls through both branches, which leaves
                ' the row and the bill unchanged.
                If IsNumeric(e.Cell.Text) = True Then
                    ' Row recalculation needs an article, so a row whose ARTIKAL_ID is Nothing or
                    ' DBNull only triggers the bill total.
                    If IsNothing(e.Cell.Row.Cells("ARTIKAL_ID").Value) = False And e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot DBNull.Value Then
                        If e.Cell.Column.Key = "QUANTITY" Then
                            ' The limit is checked on the absolute value, so negative quantities
                            ' are capped as well. For example, with FIN_MAX_COUNT = 1000, both
                            ' 1500 and -1500 are reset to 1.
                            If Math.Abs(e.Cell.Value) > G_Postavke_DB.FIN_MAX_COUNT Then
                                MessageBox.Show("Nedozvoljena količina!" & vbNewLine & "Količina je postavljena na 1", "Info", MessageBoxButtons.OK)
                                e.Cell.Value = 1
                            End If
                        End If
                        ' No new article is passed and every flag is False, so the existing row is
                        ' recomputed after the quantity or discount edit.
                        SetRow(e.Cell.Row, Nothing, False, 1, False, False, -1)
                    End If
                    Recalculate_Bill()

                ElseIf e.Cell.Text = "" Then
                    e.Cell.Value = 0
                    SetRow(e.Cell.Row, Nothing, False, 1, False, False, -1)
                    Recalculate_Bill()
                End If

            ElseIf e.Cell.Column.Key = "PAK_NUM" Then
                If IsNothing(e.Cell.Row.Cells("ARTIKAL_ID").Value) = False And e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot DBNull.Value Then
                    ' A packaging-count edit is the only branch that sets the sixth SetRow flag.
                    SetRow(e.Cell.Row, Nothing, False, 1, False, True, -1)
                End If
                Recalculate_Bill()
            ElseIf e.Cell.Column.Key = "MPC_RABAT" Then
                If IsNothing(e.Cell.Row.Cells("ARTIKAL_ID").Value) = False And e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot DBNull.Value Then
                    ' A discounted-price edit is the only branch that sets the third SetRow flag.
                    SetRow(e.Cell.Row, Nothing, True, 1, False, False, -1)
                End If
                Recalculate_Bill()
            ElseIf e.Cell.Column.Key = "MPC" Then
                If IsNothing(e.Cell.Row.Cells("ARTIKAL_ID").Value) = False And e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot DBNull.Value Then
                    ' A price edit is the only branch that sets the fifth SetRow flag.
                    SetRow(e.Cell.Row, Nothing, False, 1, True, False, -1)
                End If
                Recalculate_Bill()

            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Or e.Cell.Column.Key = "ART_BAR_KOD" Then
                ' DATA ARTICAL
                Dim rowArt As UltraGridRow = e.Cell.Row
                ' ArtID is filled only in the value-list branch. dtArtical stays Nothing whenever
                ' no article could be resolved, and that case is checked near the end of this
                ' branch.
                Dim ArtID As Int32
                Dim dtArtical As FIN_Artical = Nothing
                ' In search mode the typed cell value is the search key. A NAZIV edit in this mode
                ' matches neither lookup, leaves dtArtical Nothing and ends in the not-found
                ' branch.
                If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                    Dim searchString As String = e.Cell.Value
                    Dim searchQuantity As Double = 1
                    ' A code search passes the literal quantity 1, and a barcode search passes
                    ' searchQuantity, which is also 1 here.
                    If e.Cell.Column.Key = "CODE" Then
                        ' SEARCH BY CODE
                        dtArtical = mod_Functions.GetArtical(0, searchString, "", m_Bill.SKLADISTE_ID, False, 1)
                    ElseIf e.Cell.Column.Key = "ART_BAR_KOD" Then
                        ' SEARCH BY BAR KOD
                        dtArtical = mod_Functions.GetArtical(0, "", searchString, m_Bill.SKLADISTE_ID, False, searchQuantity)

                    End If


                    If dtArtical IsNot Nothing Then
                        ' For articles flagged to ask for a quantity, a numeric dialog supplies
                        ' the quantity. If the dialog is cancelled the row is left untouched.
                        If dtArtical.ART_ASK_QUANTITY Then

                            Dim fr As New frm_HELP_NUMERIC_orig("Unesite željenu količinu!", 1, True, 2, False)

                            If fr.ShowDialog() = DialogResult.OK Then
                                SetRow(rowArt, dtArtical, False, fr.CHOSED_VALUE, False, False, -1)
                            End If
                            ' A form shown with ShowDialog is not disposed when it closes, so the
                            ' dialog is released explicitly whatever the result was.
                            fr.Dispose()


                        Else
                            SetRow(rowArt, dtArtical, False, searchQuantity, False, False, -1)
                        End If
                    Else

                        ' When no article is found, the cell leaves edit mode before anything else
                        ' happens. Only a barcode miss then opens the article list, seeded with
                        ' the scanned text.
                        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                        If e.Cell.Column.Key = "ART_BAR_KOD" Then
                            OpenArticalList(True, 3, searchString, 4)
                        End If

                    End If

                Else
                    Dim itemART As BASE_IMPUT
                    Dim vList As Infragistics.Win.IValueList = e.Cell.Column.ValueList
                    ' In value-list mode the article comes from the selected list entry, whose ID
                    ' loads a full FIN_Artical.
                    If vList.SelectedItemIndex > -1 Then
                        ' The index is read from ValueListResolved, and the item is fetched from
                        ' the column's ValueList using that index.
                        itemART = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)
                        ArtID = itemART.ID
                        ' An Int32 used as a condition is true for any nonzero value, so an entry
                        ' with ID 0 loads no article and leaves dtArtical Nothing.
                        If ArtID Then
                            ' When warehouse stock is shown on insert, the article is loaded
                            ' together with the bill's warehouse, presumably so the stock column
                            ' can be filled.
                            If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then
                                dtArtical = New FIN_Artical(ArtID, m_Bill.SKLADISTE_ID)
                            Else
                                dtArtical = New FIN_Artical(ArtID)
                            End If

                        End If
                    Else
                        ' With no selection the handler returns at once, without touching the row
                        ' or recalculating the bill.
                        If vList.SelectedItemIndex = -1 Then
                            Exit Sub
                        End If
                    End If

                    vList = Nothing

                    SetRow(rowArt, dtArtical, False, 1, False, False, -1)
                    Recalculate_Bill()
                    e.Cell.Row.PerformAutoSize()

                End If

                Recalculate_Bill()
                e.Cell.Row.PerformAutoSize()
                ' BeginInvoke queues EnterEditModeOnAddRow to run after this event has finished,
                ' so the user can type again straight after a failed lookup. Doing it inline would
                ' act on the grid while it is still processing the update.
                If IsNothing(dtArtical) = True Then
                    grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
                End If

            ElseIf e.Cell.Column.Key = "OPIS" Then
                ' OPIS is multi-line, so the row is resized to fit the edited text.
                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' Re-places only this row in the current sort after its ORDER value changes,
                ' without re-sorting the whole grid.
                e.Cell.Row.RefreshSortPosition()

            End If

        Catch ex As Exception
            ' Any error in the handler is shown as a message and not rethrown, so a bad edit does
            ' not close the form.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Raised on every keystroke while a cell is being edited. It only acts in search mode.
    ''' </summary>
    Private Sub grdStavke_CellChange(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.CellChange
        Try

            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                If IsBussy Then Exit Sub
                ' Typing in NAZIV, or in CODE when ARTICAL_SIFRA_SEARCH_INDEX is 0, hands the
                ' search to the article list at once instead of waiting for the edit to be
                ' committed.
                If e.Cell.Column.Key = "NAZIV" Then
                    If e.Cell.IsInEditMode Then
                        ' The typed text is captured before the cell is cleared, because after
                        ' clearing it is gone. The cleared cell means the search text does not
                        ' stay in the row.
                        Dim srch As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, 2, srch, 4)
                    End If
                ElseIf e.Cell.Column.Key = "CODE" And G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0 Then
                    If e.Cell.IsInEditMode Then
                        Dim srch As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, 1, srch, 4)
                    End If

                End If
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_CellDataError(sender As Object, e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try
            ' Invalid input (for example letters in a numeric cell) keeps the cell in edit mode,
            ' so the user can correct the value instead of losing the edit.
            e.StayInEditMode = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Exceptions from deleting a row are shown to the user in a message.
    ''' </summary>
    Private Sub grdStavke_ClickCellButton(sender As Object, e As CellEventArgs) Handles grdStavke.ClickCellButton
        Try
            ' Only the DELETE button column is handled, and it deletes the active item.
            If e.Cell.Column.Key = "DELETE" Then
                Call Option_ActiveStavkaDelete()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fires when the grid builds its layout for a bound data source, so the appearance is
    ''' reapplied each time the grid's layout is initialized.
    ''' </summary>
    Private Sub grdStavke_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            SetDataGridAppearence()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Configures colors, editing behaviour, column captions, widths, formats and visibility of the
    ''' item grid. Every column key used here must exist in the bound data, otherwise an exception
    ''' occurs that is shown as a message.
    ''' </summary>
    Public Sub SetDataGridAppearence()
        Try
            GridSettingsColors(grdStavke, True)

            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2


            ' A click enters edit mode with the text selected, so new input replaces the old
            ' value.
            grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.None
            ' Enables the grid's add-new row, where new items are entered.
            grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes

            ' These columns are disabled, so they cannot be edited by clicking into the grid.
            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled


            grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            grdStavke.DisplayLayout.Bands(0).Columns("PAK_NUM").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled

            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            If varConfig_FISKALIZACIJA.MANUAL_RABAT_CHANGE = True Then
                grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            Else
                grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            End If


            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled

            ' DELETE is shown as a button column, and its clicks arrive in
            ' grdStavke_ClickCellButton.
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center

            ' OPIS and DESCRIPTION_ADDITIONAL wrap onto several lines and let rows grow. This is
            ' what the PerformAutoSize calls in the update handler rely on.
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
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

            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns


            ' Several columns are shown or hidden by local settings. QUANTITY_SKL is visible only
            ' when m_mode is 3 and warehouse stock on insert is enabled.
            GridSettingsColumns(grdStavke, "ART_BAR_KOD", "Bar kod", 100, 0, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.SHOW_BAR_KOD, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "CODE", "Šifra", 100, 1, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_SIFRA, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 200, 2, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdStavke, "OPIS", "Opis", 200, 3, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_OPIS, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "JED_MJERE", "Jed.", 50, 5, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdStavke, "QUANTITY_SKL", "Kol." & vbNewLine & "na skladištu", 40, 6, Infragistics.Win.HAlign.Right, "#,##0.##", False, m_mode = 3 And G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT, 0, False, False, False, False)
            ' QUANTITY shows up to three decimals while TOTAL_MPC always shows two. For example,
            ' 1.2345 displays as 1.235 and an amount of 12.5 as 12.50.
            GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 40, 7, Infragistics.Win.HAlign.Right, "#,##0.###")
            GridSettingsColumns(grdStavke, "PAK_NUM", "Pakiranja", 50, 8, Infragistics.Win.HAlign.Right, "#,##0.##", False, G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_BILL, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "MPC", "MPC", 50, 9, Infragistics.Win.HAlign.Right, "#,##0.##")
            GridSettingsColumns(grdStavke, "RABAT", "Rabat" & vbNewLine & "(%)", 50, 10, Infragistics.Win.HAlign.Right, "#,##0.##", False, G_Postavke_LOCAL.Show_Rabat, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "MPC_RABAT", "MPC" & vbNewLine & "- rabat", 50, 11, Infragistics.Win.HAlign.Right, "#,##0.##", False, G_Postavke_LOCAL.Show_Rabat, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "PDV", "PDV", 40, 12, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_PDV, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "TOTAL_MPC", "Iznos", 60, 13, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "DELETE", "Izbriši", 30, 14, Infragistics.Win.HAlign.Center, Nothing, True, False, 0, False, False, False, False)

            ' Suggestions match anywhere in the text. Typing "ol" also suggests entries where "ol"
            ' appears in the middle of the word.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains


            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1

            ' Turning off OS themes lets the colors set by GridSettingsColors show instead of the
            ' system theme.
            grdStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.False

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


#End Region ' GRID

    ''' <summary>
    ''' Shows the premises name in the title label, or the company name when the premises name is
    ''' empty. Any error here is ignored without a message.
    ''' </summary>
    Public Sub DisplayTitleCaptation()
        Try

            If G_POSLOVNI_PROSTOR_MP.NAZIV_POSLOVNOG_PROSTORA = "" Then
                lbl_Maloprodaja_Name.Text = G_Postavke_DB.COMPANY.CompanyName
            Else
                lbl_Maloprodaja_Name.Text = G_POSLOVNI_PROSTOR_MP.NAZIV_POSLOVNOG_PROSTORA
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds four status texts (fiscalization on or off, certificate, business premises, payment
    ''' device), each with a flag that is True when the value is missing or has an error. All of
    ''' them are passed to SetFiskalizacijaInfo together.
    ''' </summary>
    Public Sub DisplayFiskalizacijaInfo()
        Try


            ' Fiskalizacija
            Dim v_f_label As String = ""
            Dim v_f_labelIsRed As Boolean
            If G_Postavke_DB.FIN_FISKAL_ACTIVE Then
                v_f_label = mod_Language.frmMAIN_Fisk & ": " & mod_Language.frmMAIN_DA
                v_f_labelIsRed = False
            Else
                v_f_label = mod_Language.frmMAIN_Fisk & ": " & mod_Language.frmMAIN_NE
                v_f_labelIsRed = True
            End If

            ' Fiskalni certifikat
            Dim v_cert_msg As String = ""
            Dim v_cert_isRed As Boolean
            ' A certificate counts as OK only when its error message is empty.
            If G_CERTIFIKAT.v_ERROR_Msg = "" Then
                v_cert_msg = mod_Language.frmMAIN_CERT_OK
                v_cert_isRed = False
            Else
                v_cert_msg = mod_Language.frmMAIN_CERT_ERROR
                v_cert_isRed = True
            End If

            ' Poslovni prostor
            Dim v_posPr_label As String = ""
            Dim v_posPr_isRed As Boolean

            If G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora = "" Then
                v_posPr_label = mod_Language.frmMAIN_POSL_PROSTOR & " -"
                v_posPr_isRed = True
            Else

                v_posPr_label = mod_Language.frmMAIN_POSL_PROSTOR & " " & G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
                v_posPr_isRed = False
            End If

            ' Napl uredjaj
            Dim v_Napl_Uredj_label As String = ""
            Dim v_Napl_Uredj_isRed As Boolean

            If G_NAPLATNI_UREDJAJ_MP.OZNAKA = "" Then
                v_Napl_Uredj_label = mod_Language.frmMAIN_NAP_UREDAJ & " -"
                v_Napl_Uredj_isRed = True
            Else
                v_Napl_Uredj_label = mod_Language.frmMAIN_NAP_UREDAJ & " " & G_NAPLATNI_UREDJAJ_MP.OZNAKA
                v_Napl_Uredj_isRed = False
            End If

            ' The sequence setting of the business premises is appended to the payment device
            ' text.
            v_Napl_Uredj_label = v_Napl_Uredj_label & "    " & mod_Language.frmMAIN_SLIJ & " " & G_POSLOVNI_PROSTOR_MP.SLJEDIVOST

            SetFiskalizacijaInfo(v_f_label, v_f_labelIsRed, v_cert_msg, v_cert_isRed, v_posPr_label, v_posPr_isRed, v_Napl_Uredj_label, v_Napl_Uredj_isRed)

            lblUnfiscal.Visible = varConfig_FISKALIZACIJA.AUTO_UNFISCAL_CHECK

            ' The progress handler is called directly with Nothing arguments, so it must work
            ' without a sender or event args. This refreshes the unsigned display once before any
            ' background check runs.
            bwUnsigned_ProgressChanged(Nothing, Nothing)
            If varConfig_FISKALIZACIJA.AUTO_UNFISCAL_CHECK Then
                Call StartUnsignedThread()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Creates a new BackgroundWorker on every call and starts it with progress reporting enabled.
    ''' A worker that is still running is only released from the field, not stopped.
    ''' </summary>
    Public Sub StartUnsignedThread()
        Try
            If bwUnsigned.IsBusy = True Then
                bwUnsigned = Nothing
            End If
            bwUnsigned = New System.ComponentModel.BackgroundWorker()
            bwUnsigned.WorkerReportsProgress = True
            bwUnsigned.RunWorkerAsync(Nothing)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class
