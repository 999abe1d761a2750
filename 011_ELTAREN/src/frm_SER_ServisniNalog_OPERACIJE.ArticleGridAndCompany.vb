' Handles the service order's article grid and its choice of customer company and contact. The
' grid's cell events normalise empty numeric cells to 0 and look up a new article when one is
' picked from the NAZIV or CODE list. Each such change is passed to SetRow together with the row.
' SetDataGridAppearence builds the column layout and the sum footers from the store type, the edit
' mode and the local settings. The company and contact pickers copy the chosen IDs and names into
' m_Nalog and its labels. The key handlers map function keys to the form's buttons and make arrow,
' Enter and Tab keys move between cells while staying in edit mode.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Partial Public Class frm_SER_ServisniNalog_OPERACIJE
    Inherits System.Windows.Forms.Form


#Region "ARTIKLI"

    ''' <summary>
    ''' Runs after each committed cell edit; the article row logic lives here rather than in a save
    ''' step.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(sender As Object, e As CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try
            ' IsBussy suppresses this handler while the form fills or changes rows itself, so
            ' programmatic writes don't re-trigger SetRow.
            If IsBussy = True Then Exit Sub

            ' A cleared numeric cell is stored as 0 rather than left blank, so later arithmetic on
            ' the row never meets an empty value.
            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PAK_NUM" _
   Or e.Cell.Column.Key = "MPC_RABAT" Or e.Cell.Column.Key = "MPC" Or e.Cell.Column.Key = "PRICE" Then
                If e.Cell.Text = "" Then
                    e.Cell.Value = 0
                End If
            End If

            ' Quantity, discount or price changed: the row is passed to SetRow with no new
            ' article, but only when it already holds an ARTIKAL_ID; a typed number on an empty
            ' row is kept without that call.
            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PRICE" Then


                ' Non-numeric, non-empty text falls through both branches, so SetRow is not called
                ' for it.
                If IsNumeric(e.Cell.Text) Then
                    ' Both Nothing and DBNull count as "no article"; an unbound new row has
                    ' Nothing, a loaded row with no article has DBNull.
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing, 1)
                    End If

                ElseIf e.Cell.Text = "" Then
                    e.Cell.Value = 0
                    SetRow(e.Cell.Row, Nothing, 1)
                End If

            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Then
                Dim Row As UltraGridRow = e.Cell.Row
                Dim ArtikalID As Integer
                Dim Artikal As FIN_Artical = Nothing

                Dim VL As Infragistics.Win.IValueList = e.Cell.Column.ValueList
                ' SelectedItemIndex -1 means the typed text matched no list item, so the handler
                ' leaves the row untouched instead of clearing it.
                If VL.SelectedItemIndex > -1 Then
                    Dim selrow As BASE_IMPUT = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)
                    ArtikalID = selrow.ID
                    ' A selected item with ID 0 leaves Artikal as Nothing, so SetRow still runs
                    ' but receives no article object.
                    If ArtikalID <> 0 Then
                        Artikal = New FIN_Artical(ArtikalID)
                    End If
                ElseIf VL.SelectedItemIndex = -1 Then
                    Exit Sub
                End If
                VL = Nothing

                SetRow(Row, Artikal, 1)
                ' Resizes the row height after the new article fills in text that may wrap.
                e.Cell.Row.PerformAutoSize()

            ElseIf e.Cell.Column.Key = "OPIS" Then

                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' The ORDER value drives the row's sort position, so the row is moved at once
                ' instead of waiting for a re-sort.
                e.Cell.Row.RefreshSortPosition()

            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Keeping the cell in edit mode on a conversion error lets the user correct the value instead
    ''' of losing it.
    ''' </summary>
    Private Sub grdStavke_CellDataError(sender As Object, e As CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try
            e.StayInEditMode = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The DELETE button only flags the row; the DELETED value is stored with the row and the row
    ''' itself is not removed here.
    ''' </summary>
    Private Sub grdStavke_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
                ' Focus and UpdateData push the DELETED value into the bound data straight away,
                ' even if another cell was being edited.
                grdStavke.Focus()
                grdStavke.UpdateData()

            ElseIf e.Cell.Column.Key = "NAZIV" Then
                ' Opens the article detail for the row's ARTIKAL_ID; when it returns True in mode
                ' 2, the whole form is reloaded so the grid shows the changed article.
                If ShowArticalDetail(GetValue(e.Cell.Row, "ARTIKAL_ID"), 0) = True Then
                    If m_mode = 2 Then
                        RefreshData()
                    End If
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Re-applies the full layout each time the grid binds new data, because a new binding resets
    ''' column settings.
    ''' </summary>
    Private Sub grdStavke_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try


            SetDataGridAppearence()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Public so the layout can also be re-applied from outside the InitializeLayout event.
    ''' </summary>
    Public Sub SetDataGridAppearence()
        Try
            Dim COLUMNNAME As String

            GridSettingsColors(grdStavke, True)
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2
            grdStavke.DisplayLayout.Override.CellClickAction = CellClickAction.Default
            grdStavke.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False

            grdStavke.DisplayLayout.Override().HeaderClickAction = HeaderClickAction.SortMulti


            grdStavke.DisplayLayout.Override().SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed

            COLUMNNAME = "PRICE_ULAZ"
            ' Each sum is added only when the column exists and no summary with that key is
            ' present yet, so repeated calls never add duplicate footers.
            If grdStavke.DisplayLayout.Bands(0).Summaries.Exists(COLUMNNAME) = False And grdStavke.DisplayLayout.Bands(0).Columns.Exists(COLUMNNAME) Then

                grdStavke.DisplayLayout.Bands(0).Summaries.Add(COLUMNNAME, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(COLUMNNAME), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)

                grdStavke.DisplayLayout.Bands(0).Summaries(COLUMNNAME).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(COLUMNNAME).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(COLUMNNAME).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            COLUMNNAME = "TOTAL_MPC"
            ' TOTAL_MPC and TOTAL_VPC each get a footer whenever their column exists, whichever
            ' price set the store type shows below.
            If grdStavke.DisplayLayout.Bands(0).Summaries.Exists(COLUMNNAME) = False And grdStavke.DisplayLayout.Bands(0).Columns.Exists(COLUMNNAME) Then

                grdStavke.DisplayLayout.Bands(0).Summaries.Add(COLUMNNAME, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(COLUMNNAME), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)

                grdStavke.DisplayLayout.Bands(0).Summaries(COLUMNNAME).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(COLUMNNAME).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(COLUMNNAME).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            COLUMNNAME = "TOTAL_VPC"
            If grdStavke.DisplayLayout.Bands(0).Summaries.Exists(COLUMNNAME) = False And grdStavke.DisplayLayout.Bands(0).Columns.Exists(COLUMNNAME) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(COLUMNNAME, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(COLUMNNAME), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)

                grdStavke.DisplayLayout.Bands(0).Summaries(COLUMNNAME).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(COLUMNNAME).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(COLUMNNAME).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If


            ' Columns are shown in positions 0 to 11; visibility of the optional ones comes from
            ' G_Postavke_LOCAL flags.
            GridSettingsColumns(grdStavke, "USER_ASIGNED", "Djelatnik", 90, 0, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.SHOW_DJELATNIK, 0, False, False, False, False)

            GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 90, 1, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "OPIS", "Opis", 90, 2, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_OPIS, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "DESCRIPTION_ADDITIONAL", "Opis DODATNI", 90, 3, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_OPIS_DODATNI, 0, False, False, False, False)

            GridSettingsColumns(grdStavke, "CODE", "Šifra", 90, 4, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_SIFRA, 0, False, False, False, False)


            GridSettingsColumns(grdStavke, "JED_MJERE", "Jed." & vbCrLf & "mjere", 60, 5, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdStavke, "PDV", "PDV", 50, 6, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Postavke_LOCAL.Show_PDV, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 50, 7, Infragistics.Win.HAlign.Right, "#,##0.00#")

            GridSettingsColumns(grdStavke, "RABAT", "Rabat" & vbCrLf & "(%)", 50, 9, Infragistics.Win.HAlign.Right, "#,##0.00")


            ' Store type 2 shows retail prices (MPC, MPC_RABAT, TOTAL_MPC); any other type shows
            ' wholesale ones (PRICE, PRICE_RABAT, TOTAL_VPC). The two sets share positions 8, 10
            ' and 11, e.g. MPC and PRICE both use position 8, and only one set is configured.
            If m_SKLADISTE_TIP = 2 Then
                GridSettingsColumns(grdStavke, "MPC", "MPC", 50, 8, Infragistics.Win.HAlign.Right, "#,##0.00")

                GridSettingsColumns(grdStavke, "MPC_RABAT", "MPC" & vbCrLf & "- RABAT", 50, 10, Infragistics.Win.HAlign.Right, "#,##0.00")

                GridSettingsColumns(grdStavke, "TOTAL_MPC", "MP" & vbCrLf & "iznos", 50, 11, Infragistics.Win.HAlign.Right, "#,##0.00")

            Else
                GridSettingsColumns(grdStavke, "PRICE", "VPC", 50, 8, Infragistics.Win.HAlign.Right, "#,##0.00")

                GridSettingsColumns(grdStavke, "PRICE_RABAT", "VPC" & vbCrLf & "- RABAT ", 50, 10, Infragistics.Win.HAlign.Right, "#,##0.00")
                GridSettingsColumns(grdStavke, "TOTAL_VPC", "VP" & vbCrLf & "iznos ", 50, 11, Infragistics.Win.HAlign.Right, "#,##0.00")
            End If


            ' Mode 2 locks both description columns and mode 3 unlocks them. Mode 1 unlocks them
            ' only while m_Nalog.BILL_ID is 0; with a linked bill, or in any other mode, their
            ' activation is left as it already was.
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


            ' OPIS and DESCRIPTION_ADDITIONAL are multi-line and auto-sizing so long text grows
            ' the row instead of being cut off; a missing column here throws and skips every later
            ' setting.
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellMultiLine = Infragistics.Win.DefaultableBoolean.True


            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.Override.RowSizing = RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

            ' With the OPIS column shown, name and code get 100 each and OPIS 200; without it,
            ' name and code take 200 each.
            If G_Postavke_LOCAL.Show_OPIS = True Then
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Width = 100
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Width = 100
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Width = 200
            Else
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Width = 200
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Width = 200
            End If

            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1


            grdStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.False

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Picks a company from the list dialog; a returned ID of 0 or less leaves the order unchanged.
    ''' </summary>
    Private Sub btnListComp_Click(sender As System.Object, e As System.EventArgs)
        Try
            Dim FRM As New frm_BASE_CompanyList(1, True, False)

            If FRM.ShowDialog = Windows.Forms.DialogResult.OK Then

                If FRM.CHOSED_COMPANY_ID > 0 Then

                    m_Nalog.COMPANY_NAME = FRM.CHOSED_COMPANY_NAME
                    m_Nalog.COMPANY_ID = FRM.CHOSED_COMPANY_ID
                    lblCompany.Text = FRM.CHOSED_COMPANY_NAME
                    ' The current contact belongs to the old company, so it is cleared together
                    ' with its label whenever the company changes.
                    lblContact.Text = ""
                    m_Nalog.CONTACT_ID = Nothing
                End If
            End If
            ' Disposed on every path, including Cancel, since a form shown with ShowDialog is not
            ' disposed when it closes.
            FRM.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The contact list opens filtered by the order's current company; picking a contact also
    ''' overwrites the company with the contact's own.
    ''' </summary>
    Private Sub btnListContacts_Click(sender As System.Object, e As System.EventArgs)
        Try
            Dim FRM As New frm_BASE_ContactList(m_Nalog.COMPANY_ID, m_Nalog.COMPANY_NAME, True)

            If FRM.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' Equals(Nothing) compares against the type's default value, so a default ID
                ' counts as "nothing chosen".
                If FRM.CHOSED_CONTACT_ID.Equals(Nothing) = False Then
                    m_Nalog.CONTACT_NAME = FRM.CHOSED_CONTACT_NAME
                    lblContact.Text = FRM.CHOSED_CONTACT_NAME
                    m_Nalog.CONTACT_ID = FRM.CHOSED_CONTACT_ID
                    m_Nalog.COMPANY_NAME = FRM.CHOSED_COMPANY_NAME
                    lblCompany.Text = FRM.CHOSED_COMPANY_NAME
                    m_Nalog.COMPANY_ID = FRM.CHOSED_COMPANY_ID

                    ' Optional check that the chosen contact has a mobile number and/or e-mail,
                    ' depending on the two local settings.
                    If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MAIL = True Or G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MOB = True Then
                        Try
                            Dim PORUKA As String = ""
                            If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MOB = True And FRM.CHOSED_CONTACT_MOBILE = "" Then
                                PORUKA = "Kontakt nema unesen broj mobitela!"
                            End If
                            If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MAIL = True And FRM.CHOSED_CONTACT_MAIL = "" Then
                                ' If only the e-mail is missing, the message starts with a line
                                ' break; the Trim below removes it, giving e.g. just "Kontakt nema
                                ' unesen e-mail!" followed by the question.
                                PORUKA = PORUKA & vbCrLf & "Kontakt nema unesen e-mail!"

                            End If

                            If PORUKA <> "" Then
                                PORUKA = PORUKA.Trim & vbCrLf & "Želite li unijti podatak koji nedostaje?"
                                ' OK opens the contact detail for the chosen contact so the
                                ' missing data can be entered; Cancel keeps the contact as it is.
                                If MessageBox.Show(PORUKA, "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                                    ShowContactDetail(FRM.CHOSED_CONTACT_ID, 2, False)
                                End If
                            End If

                        Catch ex As Exception

                        End Try
                    End If

                End If
            End If

            FRM.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub



    ''' <summary>
    ''' Keyboard shortcuts: Escape closes, F3 opens the article list, F5/Insert adds and F9 saves
    ''' except in mode 2, while F6 edits only in mode 2; any other key goes to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F3 Then
            btnArticleList_Click(Nothing, Nothing)

        ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
            If Me.m_mode = 2 Then

                Exit Sub
            Else
                btnAdd_Click(Nothing, Nothing)
            End If

        ElseIf e.KeyCode = Keys.F6 Then
            If Me.m_mode <> 2 Then

                Exit Sub
            Else
                btnEdit_Click(Nothing, Nothing)
            End If

        ElseIf e.KeyCode = Keys.F9 Then
            If Me.m_mode = 2 Then

                Exit Sub
            Else
                btnSave_Click(Nothing, Nothing)
            End If
        Else
            ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' Turns the grid into a keyboard editor: moving with Enter, arrows or Tab always tries to
    ''' re-enter edit mode in the new cell.
    ''' </summary>
    Private Sub grdStavke_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles grdStavke.KeyDown
        ' Without an active row and cell there is nothing to move from, so the grid's default key
        ' handling is kept.
        If grdStavke.ActiveRow Is Nothing Then Exit Sub
        If grdStavke.ActiveCell Is Nothing Then Exit Sub

        ' In the multi-line OPIS cell every key but Tab stays with the editor, so Enter and the
        ' arrows work inside the text.
        If grdStavke.ActiveCell.Column.Key = "OPIS" AndAlso e.KeyCode <> Keys.Tab Then
            e.Handled = False
            Exit Sub
        End If

        ' Enter moves down one row in the same column instead of committing and staying.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.BelowCell)
            grdStavke.PerformAction(UltraGridAction.EnterEditMode)

        ElseIf e.KeyCode = Keys.Down Then
            ' In NAZIV and CODE, Up and Down are left to the value list so the user can scroll its
            ' items.
            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
                Exit Sub
            End If
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.BelowCell)
            grdStavke.PerformAction(UltraGridAction.EnterEditMode)
        ElseIf e.KeyCode = Keys.Up Then
            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
                Exit Sub
            End If
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.AboveCell)
            grdStavke.PerformAction(UltraGridAction.EnterEditMode)

        ElseIf e.KeyCode = Keys.Right Then
            e.Handled = True

            grdStavke.PerformAction(UltraGridAction.NextCellByTab)
            grdStavke.PerformAction(UltraGridAction.EnterEditMode)
        ElseIf e.KeyCode = Keys.Left Then
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.PrevCellByTab)
            grdStavke.PerformAction(UltraGridAction.EnterEditMode)

        ElseIf e.KeyCode = Keys.Tab Then
            If Me.m_mode = 2 Then

                Exit Sub
            Else
                e.Handled = True

                grdStavke.PerformAction(UltraGridAction.NextCellByTab)
                grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                Dim Cell As Infragistics.Win.UltraWinGrid.UltraGridCell = grdStavke.ActiveCell

                ' Skips cells that can't enter edit mode, such as disabled ones, until an editable
                ' cell is reached; the loop ends when NextCellByTab returns False at the last cell
                ' or no cell is active.
                While Cell IsNot Nothing AndAlso Cell.IsInEditMode = False
                    If grdStavke.PerformAction(UltraGridAction.NextCellByTab) = False Then
                        Exit While

                    End If
                    grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                    Cell = grdStavke.ActiveCell
                End While
            End If
        End If
    End Sub


End Class
