' Fills and recalculates the line items of a bill in the grdStavke grid, and reacts to user edits
' in that grid. SetRow is the central step. Each grid handler works out an article or tax from the
' changed cell and passes it to SetRow. SetRow writes the article data, discount, tax and rounded
' quantity into the row, then computes PRICE_RABAT and TOTAL. After that the handler usually calls
' Recalculate_Bill. The shared IsBussy flag is raised while SetRow writes cells, so the update,
' change and close-up handlers ignore the cell events that SetRow itself triggers. Deleting a line
' only flags its DELETED cell.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports System.Drawing.Color
Imports Infragistics.Win
Imports ELTAREN.mod_Global_FIN
Imports DRATATO.mod_Global
Imports Infragistics.Win.UltraWinEditors

Partial Public Class frm_FIN_Bill_VP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Guard flag shared with the grid handlers, which exit early while it is True. Without it,
    ''' every cell SetRow writes would fire AfterCellUpdate and call SetRow again. SetRow clears it
    ''' on both early exits and after its outer Catch.
    ''' </summary>
    Dim IsBussy As Boolean


    ''' <summary>
    ''' When oArticle is given, the row is rebuilt from that article and dCount goes into both
    ''' QUANTITY and PAK_NUM. When both objects are Nothing, the row's existing cells are kept and
    ''' only the derived values are recomputed. When bPakiranje is True, QUANTITY is rebuilt as
    ''' PAK_NUM times PAKIRANJE before rounding.
    ''' </summary>
    Public Sub SetRow(oRow As UltraGridRow, oArticle As FIN_Artical, oTax As BASE_TAX, Optional ByVal dCount As Double = 1, Optional ByVal bPakiranje As Boolean = False)
        Try
            IsBussy = True
            If oArticle IsNot Nothing Then
                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("ART_BAR_KOD").Value = oArticle.BAR_KOD
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("PRICE").Value = oArticle.PRICE

                oRow.Cells("QUANTITY").Value = dCount
                oRow.Cells("PAKIRANJE").Value = oArticle.ART_PAKIRANJE
                oRow.Cells("PAK_NUM").Value = dCount


                ' RABAT is resolved from the company price list when one is loaded. TYPE_ID 1 or 3
                ' takes the list discount. TYPE_ID 2 with a positive price replaces PRICE. TYPE_ID
                ' 0 falls back to the company auto discount. Any other type leaves RABAT
                ' untouched.
                If m_dt_CompanyCjenik IsNot Nothing AndAlso m_dt_CompanyCjenik.Rows.Count > 0 Then
                    Dim CCItem As FIN_CjenikItem = Nothing
                    CCItem = GetCompanyArticalData(oArticle.ArticleID, m_dt_CompanyCjenik, oArticle.GROUP_ID)
                    If CCItem.TYPE_ID = 1 Or CCItem.TYPE_ID = 3 Then
                        oRow.Cells("RABAT").Value = CCItem.DISCOUNT
                    ElseIf CCItem.TYPE_ID = 2 And CCItem.PRICE > 0 Then
                        oRow.Cells("PRICE").Value = CCItem.PRICE
                    ElseIf CCItem.TYPE_ID = 0 Then
                        If G_Postavke_DB.FIN_AUTO_RABAT Then
                            oRow.Cells("RABAT").Value = m_COMPANY_RABAT
                        End If
                    End If
                Else
                    'ako ima setovan rabat na osnovu auto rabata onda ga stavi
                    If G_Postavke_DB.FIN_AUTO_RABAT Then
                        oRow.Cells("RABAT").Value = m_COMPANY_RABAT
                    Else
                        'u suprotnom ostavi 0
                        oRow.Cells("RABAT").Value = 0
                    End If
                End If

                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID
                oRow.Cells("ART_PN").Value = oArticle.POVRATNA_NAKNADA
                'add opis


                If oArticle.OPIS.Trim() = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If

                ' Opens a modal editor prefilled with the current OPIS. Only an OK result replaces
                ' the text, trimmed. The dialog is disposed whichever way it closes.
                If oArticle.ART_ASK_ADDITIONAL_DATA Then
                    Dim FDopis As New frm_HELP_EditTxt_ORIG(oRow.Cells("OPIS").Value, True, "Unesite dodatni opis za artikal!", 500, False, True, True)
                    If FDopis.ShowDialog = Windows.Forms.DialogResult.OK Then
                        oRow.Cells("OPIS").Value = FDopis.CHOSED_VALUE.Trim()
                    End If
                    FDopis.Dispose()
                End If

                ' The warranty months are appended after the dialog, so the suffix is added even
                ' when the user edited the text.
                If oArticle.JAMSTVO > 0 Then oRow.Cells("OPIS").Value = oRow.Cells("OPIS").Value + "  (jamstvo " + DoubleToString(oArticle.JAMSTVO) + " mj.)"

                oRow.Cells("HAVE_PP").Value = (oArticle.PP_IZNOS > 0)
                If oArticle.TAX_IS_PP_MARZA Then
                    'ako ima posebni porez na maržu 
                    oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value = oArticle.PRICE_NABAVA
                    oRow.Cells("HAVE_PP_MARZA").Value = True
                Else
                    oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value = 0
                    oRow.Cells("HAVE_PP_MARZA").Value = False
                End If

                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"

                'POSTAVI RABAT
                If G_Postavke_DB.FIN_CIJENE_NIVO_INDEX > 0 Then

                    If G_Postavke_DB.FIN_CIJENE_NIVO_INDEX = 1 Then
                        If oArticle.MPC2 > 0 Then
                            oRow.Cells("RABAT").Value = Math.Round(100 - ((oArticle.MPC2 / oArticle.MPC) * 100), 2)
                        Else
                            If G_Postavke_DB.FIN_AUTO_RABAT Then
                                oRow.Cells("RABAT").Value = m_COMPANY_RABAT
                            Else
                                oRow.Cells("RABAT").Value = 0
                            End If
                        End If
                    ElseIf G_Postavke_DB.FIN_CIJENE_NIVO_INDEX = 2 Then
                        If oArticle.MPC3 > 0 Then
                            oRow.Cells("RABAT").Value = Math.Round(100 - ((oArticle.MPC3 / oArticle.MPC) * 100), 2)
                        Else
                            If G_Postavke_DB.FIN_AUTO_RABAT Then
                                oRow.Cells("RABAT").Value = m_COMPANY_RABAT
                            Else
                                oRow.Cells("RABAT").Value = 0
                            End If
                        End If

                    ElseIf G_Postavke_DB.FIN_CIJENE_NIVO_INDEX = 3 Then
                        If oArticle.MPC4 > 0 Then
                            oRow.Cells("RABAT").Value = Math.Round(100 - ((oArticle.MPC4 / oArticle.MPC) * 100), 2)
                        Else
                            If G_Postavke_DB.FIN_AUTO_RABAT Then
                                oRow.Cells("RABAT").Value = m_COMPANY_RABAT
                            Else
                                oRow.Cells("RABAT").Value = 0
                            End If
                        End If

                    End If

                End If

                ' On bills with a member set, a positive MPC4 is also copied into MPC_RABAT.
                ' Otherwise that cell is left as it was.
                If m_Bill.MEM_ID > 0 Then
                    If oArticle.MPC4 > 0 Then
                        oRow.Cells("MPC_RABAT").Value = oArticle.MPC4
                    End If
                End If

                ' Rows for margin-taxed articles are rejected: the user is told, and the row is
                ' flagged DELETED. IsBussy is cleared before the grid action so that handlers
                ' fired by it run normally. The early exit also skips the sound, tax override,
                ' rounding and totals below.
                If oArticle.TAX_IS_PP_MARZA Then
                    MessageBox.Show("Posebni porez na maržu nije podržan u modulu 'Prodaja'!", "Info")
                    oRow.Cells("DELETED").Value = True
                    IsBussy = False
                    grdStavke.PerformAction(CType(18, UltraGridAction), False, False)
                    grdStavke.Focus()


                    Exit Sub
                End If
                ' Same rejection path as above, for articles carrying a consumption tax value.
                If oArticle.TAX_PNP_VALUE > 0 Then
                    MessageBox.Show("Porez na potrošnju nije podržan u modulu 'Prodaja'!", "Info")
                    oRow.Cells("DELETED").Value = True
                    IsBussy = False
                    grdStavke.PerformAction(CType(18, UltraGridAction), False, False)
                    grdStavke.Focus()


                    Exit Sub
                End If

                ' The sound only plays for articles that passed both rejection checks.
                If varConfig_FISKALIZACIJA.ARTIKAL_ADDED_SOUND Then PlayArticalAddedAlarm()

            End If

            ' An explicitly chosen tax overrides the tax copied from the article. This runs for
            ' both new and existing rows.
            If oTax IsNot Nothing Then
                oRow.Cells("PDV").Value = oTax.IZNOS_PDV
                oRow.Cells("PDV_ID").Value = oTax.ID
            End If

            ' Blank cells get defaults so the arithmetic below has values to work with. QUANTITY
            ' and PAK_NUM default to 1; PRICE and RABAT default to 0.
            If oRow.Cells("PRICE").Text = "" Then oRow.Cells("PRICE").Value = 0
            If oRow.Cells("QUANTITY").Text = "" Then oRow.Cells("QUANTITY").Value = 1
            If oRow.Cells("RABAT").Text = "" Then oRow.Cells("RABAT").Value = 0
            If oRow.Cells("PAK_NUM").Text = "" Then oRow.Cells("PAK_NUM").Value = 1

            ' If any step in this block throws, the rest of it is skipped without a message.
            ' Processing continues to the totals with whatever values were already written.
            Try
                If bPakiranje Then
                    ' Example: PAK_NUM 3 and PAKIRANJE 6 give QUANTITY 18. The next line then sets
                    ' PAK_NUM back to 18/6 = 3.
                    oRow.Cells("QUANTITY").Value = oRow.Cells("PAK_NUM").Value * oRow.Cells("PAKIRANJE").Value
                End If

                ' PAK_NUM is always derived back from QUANTITY, rounded to 2 decimals. Example:
                ' QUANTITY 7 with PAKIRANJE 2 gives 3.5 packages.
                oRow.Cells("PAK_NUM").Value = Math.Round(oRow.Cells("QUANTITY").Value / oRow.Cells("PAKIRANJE").Value, 2)

                ' The quantity precision setting chooses 3 or 2 decimal places.
                If G_Postavke_DB.FIN_COUNT_THREE_DEC_PLACES Then
                    oRow.Cells("QUANTITY").Value = RoundDecimal(CDbl(oRow.Cells("QUANTITY").Value), 3)
                Else
                    oRow.Cells("QUANTITY").Value = RoundDecimal(CDbl(oRow.Cells("QUANTITY").Value), 2)
                End If

                oRow.Cells("RABAT").Value = Math.Round(oRow.Cells("RABAT").Value, 2)
                oRow.Cells("PRICE").Value = Math.Round(oRow.Cells("PRICE").Value, 2)
            Catch ex As Exception
            End Try

            ' A new row's RED takes the current grid row count, so lines are numbered in the order
            ' they were added.
            If oRow.Cells("RED").Text = "" Then oRow.Cells("RED").Value = grdStavke.Rows.Count

            ' PRICE_RABAT is the discounted unit price, and it is left unrounded. Example: PRICE
            ' 50 with RABAT 10 gives 45. With QUANTITY 3, TOTAL becomes 135.00 after rounding to 2
            ' decimals.
            oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE").Value * (1 - (oRow.Cells("RABAT").Value / 100))
            oRow.Cells("TOTAL").Value = RoundDecimal(oRow.Cells("PRICE_RABAT").Value * oRow.Cells("QUANTITY").Value, 2)
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        IsBussy = False
    End Sub

    ''' <summary>
    ''' If the bill cannot be edited, the handler stops without asking anything. A bill already
    ''' reversed offers to open its reversing bill. A bill that is itself a reversal offers to open
    ''' the bill it reversed. Only a bill with neither link is offered for reversal through
    ''' StornBill.
    ''' </summary>
    Private Sub btnStorn_Click(sender As Object, e As EventArgs) Handles btnStorn.Click
        Try
            If CanEdit_BILLS(m_Bill, False, False) = False Then Exit Sub
            If m_Bill.BILLL_ID_STORNED_BY > 0 Then
                If MessageBox.Show("Račun je već storniran računom " & m_Bill.BILL_STORNED_BY_BROJ & "!" & vbNewLine &
                                   "Želite li otvoriti stornirani račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    ShowBillDetail(m_Bill.BILLL_ID_STORNED_BY)
                End If
            ElseIf m_Bill.BILLL_ID_STORNED > 0 Then
                If MessageBox.Show("Račun je sam storno računa!" & vbNewLine &
                                 "Želite li otvoriti račun koji je storniran ovim računom?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    ShowBillDetail(m_Bill.BILLL_ID_STORNED)
                End If
            Else
                If MessageBox.Show("Storniranjem računa biti će poništena sva zatvaranja ukoliko ih je bilo. " & "Želite li nastaviti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    StornBill(m_Bill)
                End If
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the offending cell and cancels the event, so the grid does not show its own data
    ''' error. Any failure while clearing is ignored.
    ''' </summary>
    Private Sub grdStavke_Error(sender As Object, e As ErrorEventArgs) Handles grdStavke.Error
        Try
            e.DataErrorInfo.Cell.Value = ""
            e.Cancel = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs when a dropdown closes on the article or tax columns, and ignores close-ups caused by
    ''' SetRow. A close-up on any other column still reaches SetRow with both objects Nothing, which
    ''' only recomputes the row.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(sender As Object, e As CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        If IsBussy Then Exit Sub
        Dim Row As UltraGridRow = e.Cell.Row
        Dim ID As Integer
        Dim oArtical As FIN_Artical = Nothing
        Dim oTax As BASE_TAX = Nothing
        Dim oItem As BASE_IMPUT
        Dim Index As Integer

        If e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Or e.Cell.Column.Key = "ART_BAR_KOD" Then
            Dim arr As Infragistics.Win.IValueList = e.Cell.Column.ValueList
            ' With no list item selected, the typed text is kept as the free-text OPIS. No article
            ' is loaded, and the bill is not recalculated.
            If arr.SelectedItemIndex > -1 Then
                ' The list entry is looked up by the cell's display text. An ID of 0 leaves
                ' oArtical as Nothing, so SetRow then only recalculates.
                oItem = arr.GetValue(e.Cell.Text, Index)
                If oItem Is Nothing Then
                    Exit Sub
                End If
                ID = oItem.ID
                If ID <> 0 Then
                    oArtical = New FIN_Artical(ID)
                End If
            ElseIf arr.SelectedItemIndex = -1 Then
                Row.Cells("OPIS").Value = e.Cell.Text
                Exit Sub
            End If
            arr = Nothing
        ElseIf e.Cell.Column.Key = "PDV" Then
            Dim arr As Infragistics.Win.IValueList = e.Cell.Column.ValueList
            ' A selected tax entry is loaded as BASE_TAX, and SetRow applies it over the row's
            ' current tax.
            If arr.SelectedItemIndex > -1 Then
                oItem = arr.GetValue(e.Cell.Text, Index)
                If oItem Is Nothing Then
                    Exit Sub
                End If
                ID = oItem.ID
                If ID <> 0 Then
                    oTax = New BASE_TAX(ID)
                End If
            ElseIf arr.SelectedItemIndex = -1 Then
                Row.Cells("OPIS").Value = Row.Cells("OPIS").Text
                Exit Sub
            End If
            arr = Nothing
        End If
        SetRow(Row, oArtical, oTax)
        Recalculate_Bill()
        grdStavke.Focus()
    End Sub

    ''' <summary>
    ''' Runs after a cell value is committed, skipping updates that SetRow makes itself. Blank
    ''' numeric cells are turned into 0 first, so the checks below see a number.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(sender As Object, e As CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try
            If IsBussy Then Exit Sub
            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PAK_NUM" Or e.Cell.Column.Key = "MPC_RABAT" _
                Or e.Cell.Column.Key = "PRICE" Then
                If e.Cell.Text = "" Then
                    e.Cell.Value = 0
                End If
            End If

            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PRICE" Then
                If IsNumeric(e.Cell.Text) Then
                    ' Rows without an article are not passed to SetRow, but the bill is still
                    ' recalculated.
                    If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot DBNull.Value Then
                        If e.Cell.Column.Key = "QUANTITY" Then
                            ' The limit is checked on the absolute value, so negative quantities
                            ' are allowed within the same bound. An out-of-range quantity is reset
                            ' to 1 before the row is recomputed.
                            If Math.Abs(e.Cell.Value) > G_Postavke_DB.FIN_MAX_COUNT Then
                                MessageBox.Show("Nedozvoljena količina!" & vbNewLine & "Količina je postavljena na 1", "Info", MessageBoxButtons.OK)
                                e.Cell.Value = 1
                            End If
                        End If
                        SetRow(e.Cell.Row, Nothing, Nothing)
                    End If
                    Recalculate_Bill()
                Else
                    If e.Cell.Text = "" Then
                        e.Cell.Value = 0
                        SetRow(e.Cell.Row, Nothing, Nothing)
                        Recalculate_Bill()
                    End If

                End If
            ElseIf e.Cell.Column.Key = "PAK_NUM" Then
                If IsNumeric(e.Cell.Text) Then
                    ' Passing bPakiranje True makes SetRow rebuild QUANTITY from the edited
                    ' package count. The dCount of 1 is unused here, because no article is passed.
                    If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot DBNull.Value Then SetRow(e.Cell.Row, Nothing, Nothing, 1, True)
                    Recalculate_Bill()
                End If
            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Or e.Cell.Column.Key = "ART_BAR_KOD" Then
                Dim Row As UltraGridRow = e.Cell.Row
                Dim ID As Integer
                Dim oArtical As FIN_Artical = Nothing
                ' When the value list is disabled, the typed code or barcode is looked up in the
                ' bill's warehouse. If nothing is found, a grid action runs, and a barcode entry
                ' also opens the article list searched by that barcode. In this mode a NAZIV entry
                ' resolves no article here; CellChange handles NAZIV while typing.
                If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                    Dim sValue As String = e.Cell.Value
                    If e.Cell.Column.Key = "CODE" Then
                        oArtical = GetArtical(0, sValue, "", m_Bill.SKLADISTE_ID, False, 1)
                    ElseIf e.Cell.Column.Key = "ART_BAR_KOD" Then
                        oArtical = GetArtical(0, "", sValue, m_Bill.SKLADISTE_ID, False, 1)
                    End If
                    If oArtical IsNot Nothing Then
                        SetRow(Row, oArtical, Nothing)
                    Else
                        grdStavke.PerformAction(CType(21, UltraGridAction), False, False)
                        If e.Cell.Column.Key = "ART_BAR_KOD" Then
                            OpenArticalList(True, 3, sValue)
                        End If
                    End If
                Else
                    Dim oItem As BASE_IMPUT
                    Dim arr As Infragistics.Win.IValueList = e.Cell.Column.ValueList
                    If arr.SelectedItemIndex > -1 Then
                        ' The item is taken by the resolved selected index rather than by text.
                        oItem = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)
                        ID = oItem.ID
                        If ID <> 0 Then
                            oArtical = New FIN_Artical(ID)
                        End If
                    ElseIf arr.SelectedItemIndex = -1 Then
                        Exit Sub
                    End If
                    arr = Nothing
                    SetRow(Row, oArtical, Nothing)
                    Recalculate_Bill()
                    e.Cell.Row.PerformAutoSize()
                End If
                ' Recalculation and autosize run after both branches, so the value-list branch
                ' performs them twice.
                Recalculate_Bill()
                e.Cell.Row.PerformAutoSize()
                ' When no article was resolved, EnterEditModeOnAddRow is queued with BeginInvoke.
                ' It therefore runs after this event completes, not inside the grid's update.
                If oArtical Is Nothing Then
                    grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
                End If
            ElseIf e.Cell.Column.Key = "OPIS" Then
                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' Moves the row to its new position after its ORDER value changes.
                e.Cell.Row.RefreshSortPosition()
            ElseIf e.Cell.Column.Key = "PDV" Then
                Dim Row As UltraGridRow = e.Cell.Row
                Dim ID As Integer
                Dim oTax As BASE_TAX = Nothing
                Dim oItem As BASE_IMPUT
                Dim arr As Infragistics.Win.IValueList = e.Cell.Column.ValueList
                If arr.SelectedItemIndex > -1 Then
                    oItem = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)
                    ID = oItem.ID
                    If ID <> 0 Then
                        oTax = New BASE_TAX(ID)
                    End If
                ElseIf arr.SelectedItemIndex = -1 Then
                    Exit Sub
                End If
                arr = Nothing
                SetRow(Row, Nothing, oTax)
                Recalculate_Bill()
                e.Cell.Row.PerformAutoSize()
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fires on each keystroke while a cell is being edited, and only when the value list is
    ''' disabled. Typing in NAZIV, or in CODE when that search setting is 0, clears the cell and
    ''' opens the article list with the typed text as the search. Typing in those cells therefore
    ''' never commits directly.
    ''' </summary>
    Private Sub grdStavke_CellChange(sender As Object, e As CellEventArgs) Handles grdStavke.CellChange
        Try
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                If IsBussy Then Exit Sub
                If e.Cell.Column.Key = "NAZIV" Then
                    If e.Cell.IsInEditMode Then
                        Dim sValue As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, 2, sValue)
                    End If
                ElseIf e.Cell.Column.Key = "CODE" And G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0 Then
                    If e.Cell.IsInEditMode Then
                        Dim sValue As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, 1, sValue)
                    End If
                End If
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the cell in edit mode after invalid input, so the user can correct it instead of
    ''' losing the entry.
    ''' </summary>
    Private Sub grdStavke_CellDataError(sender As Object, e As CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try
            e.StayInEditMode = True
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_ClickCellButton(ByVal sender As Object, ByVal e As CellEventArgs) Handles grdStavke.ClickCellButton
        Try
            ' Deletion only flags the row, and Recalculate_Bill then runs so the bill totals can
            ' reflect the flag.
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
                Recalculate_Bill()
                Me.grdStavke.Focus()
            ElseIf e.Cell.Column.Key = "NAZIV" Then
                If grdStavke.ActiveRow IsNot Nothing Then
                    ' Opens the active row's article detail. Data is only reloaded when the detail
                    ' reports a change and m_mode is 2.
                    Dim ID As Integer = GetValue(grdStavke.ActiveRow, "ARTIKAL_ID")
                    If ShowArticalDetail(ID, m_Bill.SKLADISTE_ID) = True Then
                        If m_mode = 2 Then RefreshData()
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            ' Grid appearance is applied every time the layout is initialized.
            SetDataGridAppearence()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_GotFocus(sender As Object, e As EventArgs) Handles grdStavke.GotFocus
        Try
            ' In modes 1 and 3, focusing a grid with no active row starts editing the add row. Any
            ' error here is ignored.
            If m_mode = 1 Or m_mode = 3 Then
                If grdStavke.ActiveRow Is Nothing Then EnterEditModeOnAddRow()
            End If
        Catch ex As Exception
        End Try
    End Sub


End Class
