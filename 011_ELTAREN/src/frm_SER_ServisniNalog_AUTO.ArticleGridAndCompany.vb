' Handles the article-line grid grdStavke, choosing the company and contact for the order in
' m_Nalog, and form-level shortcut keys. Edits to quantity, discount or price, or picking an
' article from the name or code drop-down, recompute the row through SetRow. The article path
' first loads an FIN_Artical for the chosen ID. SetDataGridAppearence runs from InitializeLayout
' and sets captions, footer sums and which description cells can be edited, based on
' m_SKLADISTE_TIP and m_mode. The company and contact dialogs write their picks into m_Nalog and
' the two labels, and the key handler sends F-keys to the button handlers, gated by m_mode.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Partial Public Class frm_SER_ServisniNalog_AUTO
    Inherits System.Windows.Forms.Form

#Region "Stavke Articles"

    ''' <summary>
    ''' Returns at once while IsBussy is set, so cell changes made while that flag is on do not run
    ''' any of the recalculation below.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try
            If IsBussy Then Return
            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PAK_NUM" _
            Or e.Cell.Column.Key = "MPC_RABAT" Or e.Cell.Column.Key = "MPC" Or e.Cell.Column.Key = "PRICE" Then

                ' A cleared numeric cell is turned into 0, so an emptied field counts as zero
                ' rather than blank.
                If e.Cell.Text = "" Then e.Cell.Value = 0

                ' Of the six numeric columns, only QUANTITY, RABAT and PRICE lead to a
                ' recalculation. Edits to PAK_NUM, MPC and MPC_RABAT leave through the Return in
                ' the Else branch.
                If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PRICE" Then
                    If IsNumeric(e.Cell.Text) Then
                        ' Only rows that already have an article are recalculated. SetRow gets
                        ' Nothing in place of an article here, while the NAZIV/CODE branch passes
                        ' a newly loaded FIN_Artical.
                        If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot DBNull.Value Then
                            SetRow(e.Cell.Row, Nothing, 1, "", 0, 0)
                            Return
                        End If
                    Else
                        ' Non-numeric text that is not empty falls through here with no
                        ' recalculation. Only an empty cell is reset and recomputed.
                        If e.Cell.Text = "" Then
                            e.Cell.Value = 0
                            SetRow(e.Cell.Row, Nothing, 1, "", 0, 0)
                        End If
                    End If
                Else
                    Return
                End If
            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Then
                Dim dr1 As UltraGridRow = e.Cell.Row
                Dim ID_ARTIKAL As Integer
                Dim ART As FIN_Artical = Nothing
                Dim article As BASE_IMPUT
                Dim ls As Infragistics.Win.IValueList = e.Cell.Column.ValueList
                ' Index -1 means nothing was picked from the drop-down, so the handler exits
                ' without touching the row. An item whose ID is 0 still reaches SetRow, with ART
                ' left as Nothing.
                If ls.SelectedItemIndex > -1 Then
                    ' The item is read with the index of the cell's resolved value list, while the
                    ' check above used the column's list.
                    article = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)
                    ID_ARTIKAL = article.ID
                    If Not ID_ARTIKAL = 0 Then
                        ART = New FIN_Artical(ID_ARTIKAL)
                    End If
                ElseIf ls.SelectedItemIndex = -1 Then
                    Exit Sub
                End If
                ls = Nothing
                SetRow(dr1, ART, 1, "", 0, 0)
                ' The row is resized to fit because NAZIV and CODE use AutoFree row sizing, set in
                ' SetDataGridAppearence.
                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "OPIS" Then
                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' Moves just this row to its new place under the current sort, without re-sorting
                ' the whole grid.
                e.Cell.Row.RefreshSortPosition()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_CellDataError(sender As Object, e As CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try
            ' Keeps the user in the cell after invalid input, so the text can be corrected instead
            ' of lost.
            e.StayInEditMode = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try
            If e.Cell.Column.Key = "DELETE" Then
                ' Delete sets the row's DELETED flag rather than removing the row from the grid.
                e.Cell.Row.Cells("DELETED").Value = True
                grdStavke.Focus()
                ' Pushes the pending cell change to the bound data source, after focus has been
                ' returned to the grid.
                grdStavke.UpdateData()
            ElseIf e.Cell.Column.Key = "NAZIV" Then
                ' When the article detail call returns True, the data is reloaded, but only while
                ' m_mode is 2.
                If mod_Functions.ShowArticalDetail(CInt(DRATATO.mod_Global.GetValue(e.Cell.Row, "ARTIKAL_ID")), 0) Then
                    If Not m_mode = 2 Then Return 'zato jer artical table na serviceu ne mora biti u izmjeni i ne može biti refreshan u describe tableu kao  kod veleprodajne jedinice
                    RefreshData()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            ' InitializeLayout fires again whenever the grid is bound, so the layout is reapplied
            ' each time. The Exists checks in SetDataGridAppearence stop the footer sums from
            ' being added twice.
            Me.SetDataGridAppearence()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


    Public Sub SetDataGridAppearence()
        Try
            Dim KeyS As String
            GridSettingsColors(grdStavke, True)
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2

            grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Default
            grdStavke.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            grdStavke.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
            grdStavke.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed

            ' Each footer sum is added only when its column exists and no summary with that key is
            ' present yet. The format shows a total of 1234.5 as 1,234.50, using the current
            ' culture's separators.
            KeyS = "PRICE_ULAZ"                             'FOOTER 
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(KeyS) And grdStavke.DisplayLayout.Bands(0).Columns.Exists(KeyS) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(KeyS, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(KeyS), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyS).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyS).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyS).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            KeyS = "TOTAL_MPC"                             'FOOTER 
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(KeyS) And grdStavke.DisplayLayout.Bands(0).Columns.Exists(KeyS) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(KeyS, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(KeyS), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyS).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyS).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyS).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            KeyS = "TOTAL_VPC"                             'FOOTER 
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(KeyS) And grdStavke.DisplayLayout.Bands(0).Columns.Exists(KeyS) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(KeyS, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(KeyS), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyS).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyS).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(KeyS).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            grdStavke.DisplayLayout.Bands(0).Columns("StatusIco").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center

            ' The arguments give column key, caption, width, position, alignment and number
            ' format. Several columns pass a G_Postavke_LOCAL setting in the slot where NAZIV
            ' passes True.
            GridSettingsColumns(grdStavke, "StatusIco", "D.R.", 30, 0, HAlign.Center, Nothing)
            GridSettingsColumns(grdStavke, "USER_ASIGNED", "Djelatnik", 90, 1, HAlign.Left, Nothing, False, G_Postavke_LOCAL.SHOW_DJELATNIK, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 90, 2, HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "OPIS", "Opis", 90, 3, HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_OPIS, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "DESCRIPTION_ADDITIONAL", "Opis DODATNI", 90, 4, HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_OPIS_DODATNI, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "CODE", "Šifra", 90, 5, HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_SIFRA, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "ART_SIFRA_KPD", "KPD", 90, 6, HAlign.Left, Nothing, False, G_Postavke_LOCAL.SHOW_KPD, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "JED_MJERE", "Jed." & vbNewLine & "mjere", 60, 7, HAlign.Left, Nothing)
            GridSettingsColumns(grdStavke, "PDV", "PDV", 50, 8, HAlign.Right, "#,##0.00", False, G_Postavke_LOCAL.Show_PDV, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 50, 9, HAlign.Right, "#,##0.00#")
            GridSettingsColumns(grdStavke, "RABAT", "Rabat" & vbNewLine & "(%)", 50, 10, HAlign.Right, "#,##0.00")

            ' The store type picks the price columns. A retail store gets MPC, MPC minus discount
            ' and the retail total. Any other type gets VPC, VPC minus discount, the wholesale
            ' total and the retail total.
            If m_SKLADISTE_TIP = tip_skladista.Maloprodaja Then 'PRODAJNA JEDINICA
                GridSettingsColumns(grdStavke, "MPC", "MPC", 50, 20, HAlign.Right, "#,##0.00")
                GridSettingsColumns(grdStavke, "MPC_RABAT", "MPC" & vbNewLine & "- RABAT", 50, 21, HAlign.Right, "#,##0.00")
                GridSettingsColumns(grdStavke, "TOTAL_MPC", "MP" & vbNewLine & "iznos", 50, 22, HAlign.Right, "#,##0.00")
            Else ' VELEPRODAJNA
                GridSettingsColumns(grdStavke, "PRICE", "VPC", 50, 10, HAlign.Right, "#,##0.00")
                GridSettingsColumns(grdStavke, "PRICE_RABAT", "VPC" & vbNewLine & "- RABAT ", 50, 20, HAlign.Right, "#,##0.00")
                GridSettingsColumns(grdStavke, "TOTAL_VPC", "VP" & vbNewLine & "iznos ", 50, 21, HAlign.Right, "#,##0.00")
                GridSettingsColumns(grdStavke, "TOTAL_MPC", "MP" & vbNewLine & "iznos", 50, 22, HAlign.Right, "#,##0.00")
            End If

            ' m_mode decides whether the two description columns can be edited. They are disabled
            ' in mode 2 and editable in mode 3. In mode 1 they are editable only when
            ' m_Nalog.BILL_ID is 0; otherwise their activation is left unchanged.
            If m_mode = 2 Then
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.Disabled
            ElseIf m_mode = 3 Then
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
            ElseIf m_mode = 1 Then
                If m_Nalog.BILL_ID = 0 Then
                    grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.AllowEdit
                End If
            End If

            ' OPIS and DESCRIPTION_ADDITIONAL are multi-line with auto-sizing, so rows grow with
            ' the text. This pairs with PerformAutoSize in the cell-update handler.
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = RowSizing.AutoFree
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

            ' When the OPIS column is shown, name and code are narrowed to 100 to make room for a
            ' 200-wide OPIS. Otherwise name and code each get 200.
            If DRATATO.mod_Global.G_Postavke_LOCAL.Show_OPIS Then
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Width = 100
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Width = 100
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Width = 200
            Else
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Width = 200
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Width = 200
            End If

            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1
            ' Turning off OS themes lets the colours set by GridSettingsColors show instead of the
            ' system theme.
            grdStavke.UseOsThemes = DefaultableBoolean.False
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


#End Region

#Region "Select COMPANY AND CONTACT"

    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try
            Dim frm As New frm_BASE_CompanyList(1, True, False)

            Dim result As DialogResult = frm.ShowDialog()
            If result = DialogResult.OK Then  'this will be true only if the user presses the Save button

                ' Only a positive company ID is accepted. Choosing a company clears the contact,
                ' so a contact from the earlier company is not left on the order.
                If frm.CHOSED_COMPANY_ID > 0 Then
                    m_Nalog.COMPANY_NAME = frm.CHOSED_COMPANY_NAME
                    m_Nalog.COMPANY_ID = frm.CHOSED_COMPANY_ID
                    lblCompany.Text = frm.CHOSED_COMPANY_NAME

                    lblContact.Text = ""
                    m_Nalog.CONTACT_ID = Nothing
                End If
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' once its values have been read.
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try
            ' The contact list opens with the current company. The contact chosen there also
            ' overwrites m_Nalog's company, so the two stay consistent.
            Dim frm As New frm_BASE_ContactList(m_Nalog.COMPANY_ID, m_Nalog.COMPANY_NAME, True)
            Dim result As DialogResult = frm.ShowDialog()
            If result = DialogResult.OK Then  'this will be true only if the user presses the Save button
                If Not frm.CHOSED_CONTACT_ID.Equals(Nothing) Then
                    m_Nalog.CONTACT_NAME = frm.CHOSED_CONTACT_NAME
                    lblContact.Text = frm.CHOSED_CONTACT_NAME
                    m_Nalog.CONTACT_ID = frm.CHOSED_CONTACT_ID
                    m_Nalog.COMPANY_NAME = frm.CHOSED_COMPANY_NAME
                    lblCompany.Text = frm.CHOSED_COMPANY_NAME
                    m_Nalog.COMPANY_ID = frm.CHOSED_COMPANY_ID

                    If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MAIL = True Or G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MOB = True Then

                        ' Errors in this optional check are swallowed, so a failure here does not
                        ' undo the contact and company already stored above.
                        Try
                            'provjera da li ima mail i broj mob
                            Dim stPoruka As String = ""

                            ' The warning is built line by line. With both checks on and both
                            ' values missing, it lists the mobile line, then the e-mail line. With
                            ' only the e-mail missing, the text starts with a newline, which Trim
                            ' removes below.
                            If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MOB = True And frm.CHOSED_CONTACT_MOBILE = "" Then
                                stPoruka = "Kontakt nema unesen broj mobitela!"
                            End If
                            If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MAIL = True And frm.CHOSED_CONTACT_MAIL = "" Then
                                stPoruka = stPoruka & vbNewLine & "Kontakt nema unesen e-mail!"
                            End If
                            If Not stPoruka = "" Then
                                stPoruka = stPoruka.Trim & vbNewLine & "Želite li unijti podatak koji nedostaje?"
                                If MessageBox.Show(stPoruka, "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                                    ' Opens the chosen contact in edit mode so the missing data
                                    ' can be entered.
                                    DRATATO.mod_Functions.ShowContactDetail(frm.CHOSED_CONTACT_ID, TAB_MODE.EDIT, False)
                                End If
                            End If

                        Catch ex As Exception

                        End Try

                    End If

                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region


    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then ' esc close
            Me.Close()
        ElseIf e.KeyCode = Keys.F3 Then 'F3
            ' The button handlers are called with Nothing for sender and event args, so they must
            ' not depend on either.
            btnArticleList_Click(Nothing, Nothing) ' find
        ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then ' F5 or insert
            ' F5/Insert add and F9 save are blocked when m_mode is 2, while F6 edit is allowed
            ' only when m_mode is 2.
            If m_mode = 2 Then Return
            btnAdd_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F6 Then
            If Not m_mode = 2 Then Return
            btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Then
            If m_mode = 2 Then Return
            btnSave_Click(Nothing, Nothing)
        Else

            ' PREČACI ----------------
            mod_Functions.ShowPrecaci(e)
            ' Every other key is passed to ShowPrecaci for the shared shortcut handling.
            Return
        End If
    End Sub


End Class
