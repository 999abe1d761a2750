' Manages a work-order form's editing layout, its grid of article items, billing from the order,
' contact selection and keyboard shortcuts. The shared IsBussy flag ties the grid handlers
' together: SetRow raises it while it writes cells, and the list and update handlers return early
' while it is set, so cell writes made by SetRow do not start another round of row processing.
' Item rows get their price, discount, tax and totals from SetRow, which the close-up and
' cell-update handlers call after an article or number changes. m_Nalog holds the current order
' and is read and updated by the billing and selection handlers, and m_mode decides which shortcut
' keys act.
Imports DRATATO
Partial Public Class frm_FRIZ_Nalog
    Inherits System.Windows.Forms.Form

#Region "FORM EVENTS"


    ''' <summary>
    ''' Switches the form into editing. It collapses the lower split panel and makes the window 270
    ''' pixels shorter so the form fits the remaining panel. It hides Edit and Close, shows Save and
    ''' Cancel, and shows the list buttons. The Console lines only write minute:second.fraction
    ''' timestamps that mark progress through the method.
    ''' </summary>
    Public Sub SetGUI_EditMode()

        SplitContainer1.Panel2Collapsed = True

        Me.Size = New System.Drawing.Size(Me.Size.Width, Me.Size.Height - 270)
        Console.WriteLine(Now.ToString("mm:ss.ffff") + " SET MODE 3 ")
        Me.ActiveControl = btnListContacts
        CancelToolStripMenuItem.Enabled = True
        SplitContainer1.Size = panMain.Size
        pan4.Visible = False

        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False
        btnListRadnje.Visible = True


        btnListUsers.Visible = True
        ' The contact, status and user labels are set to lblBill's width minus one list button and
        ' a 5-pixel gap, so each label and the list button beside it fill the same width as
        ' lblBill.
        lblContact.Width = lblBill.Width - btnListContacts.Width - 5
        lblNalogStatus.Width = lblBill.Width - btnListContacts.Width - 5
        lblUserAssigned.Width = lblBill.Width - btnListContacts.Width - 5

        lblTitle3.Width = txtOpisKvara.Width - btnListRadnje.Width - 5

        Console.WriteLine(Now.ToString("mm:ss.ffff") + " SET MODE 31 ")
        Console.WriteLine(Now.ToString("mm:ss.ffff") + " SET MODE 32 ")

        ' The receipt date picker and the two text boxes are switched into editable form by the
        ' shared SET_GUI_ helpers. The picker is made visible afterwards.
        SET_GUI_FORM_CALENDAR_COMBO(dtDatePrijem, True)
        Console.WriteLine(Now.ToString("mm:ss.ffff") + " SET MODE 33 ")
        dtDatePrijem.Visible = True

        SET_GUI_TEXTBOX(txtOpisKvara, True, False, False)
        SET_GUI_TEXTBOX(txtNapomena, True, False, False)
        Console.WriteLine(Now.ToString("mm:ss.ffff") + " SET MODE 6 ")

        btnListContacts.Visible = True

        btnListNalogStatus.Visible = True
        Console.WriteLine(Now.ToString("mm:ss.ffff") + " SET MODE 7 ")

    End Sub
#Region "ELEMENT FUNCTIONS"

    Sub Recalculate_Bill()
        Try
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills an item row from an article, or only recomputes the row when oArticle is Nothing,
    ''' which is how the cell-update handlers reuse it. Blank PRICE and RABAT become 0 and a blank
    ''' QUANTITY becomes 1 before the arithmetic, so the formulas never work on empty cells.
    ''' Example: PRICE 100, RABAT 10, QUANTITY 2, PDV 25 gives PRICE_RABAT 90, TOTAL 180 and
    ''' TOTAL_BRUTO 225.00.
    ''' </summary>
    Public Sub SetRow(oRow As Infragistics.Win.UltraWinGrid.UltraGridRow, oArticle As FIN_Artical, Optional dCount As Double = 1.0)
        Try
            ' IsBussy stays raised while cells are written, so AfterCellListCloseUp and
            ' AfterCellUpdate ignore the writes made here. It is cleared after the Try block,
            ' which means it is also cleared after a caught exception.
            IsBussy = True
            If oArticle IsNot Nothing Then
                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("PRICE").Value = oArticle.PRICE

                oRow.Cells("QUANTITY").Value = dCount
                ' A newly chosen article always starts with a zero discount and the count passed
                ' in, 1 by default, which replaces any quantity already in the row.
                oRow.Cells("RABAT").Value = 0
                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID
                ' When the article has no description, or only whitespace, its name is used so
                ' OPIS is never left blank for a chosen article.
                If oArticle.OPIS.Trim = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If
                oRow.Cells("DELETED").Value = False
            End If
            If oRow.Cells("PRICE").Text = "" Then
                oRow.Cells("PRICE").Value = 0
            End If
            If oRow.Cells("QUANTITY").Text = "" Then
                oRow.Cells("QUANTITY").Value = 1
            End If
            If oRow.Cells("RABAT").Text = "" Then
                oRow.Cells("RABAT").Value = 0
            End If
            ' A row with no RED value is numbered with the grid's current row count. For example,
            ' a row in a grid of three rows gets 3.
            If oRow.Cells("RED").Text = "" Then
                oRow.Cells("RED").Value = grdStavke.Rows.Count
            End If

            oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE").Value * (1 - (oRow.Cells("RABAT").Value / 100))

            oRow.Cells("TOTAL").Value = oRow.Cells("PRICE_RABAT").Value * oRow.Cells("QUANTITY").Value
            ' The gross total adds PDV as a percentage on top of the discounted line value and is
            ' rounded to 2 decimals. TOTAL, the net value, is stored unrounded.
            oRow.Cells("TOTAL_BRUTO").Value = RoundDecimal(CDbl(oRow.Cells("PRICE_RABAT").Value * oRow.Cells("QUANTITY").Value * (1 + (oRow.Cells("PDV").Value / 100))), 2)

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        IsBussy = False

    End Sub

    ''' <summary>
    ''' Builds an empty table whose column names match the cell keys that SetRow and the grid
    ''' handlers read and write, with numeric types for the amount columns. DELETED is the
    ''' soft-delete flag set by the DELETE cell button.
    ''' </summary>
    Function CreateAccount_DataSource() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("ORDER", GetType(Integer))
        dt.Columns.Add("RED", GetType(String))
        dt.Columns.Add("CODE", GetType(String))
        dt.Columns.Add("ARTIKAL_ID", GetType(Integer))
        dt.Columns.Add("NAZIV", GetType(String))
        dt.Columns.Add("OPIS", GetType(String))
        dt.Columns.Add("JED_MJERE", GetType(String))
        dt.Columns.Add("QUANTITY", GetType(Double))
        dt.Columns.Add("PRICE", GetType(Double))
        dt.Columns.Add("RABAT", GetType(Double))
        dt.Columns.Add("PRICE_RABAT", GetType(Double))
        dt.Columns.Add("PDV", GetType(Double))
        dt.Columns.Add("PDV_ID", GetType(Integer))
        dt.Columns.Add("TOTAL", GetType(Double))
        dt.Columns.Add("TOTAL_BRUTO", GetType(Double))
        dt.Columns.Add("DESCRIPTION_ADDITIONAL", GetType(String))
        dt.Columns.Add("GROUP_ID", GetType(Integer))
        dt.Columns.Add("GROUP", GetType(String))
        dt.Columns.Add("DELETED", GetType(Boolean))
        dt.Columns.Add("DELETE", GetType(String))
        dt.Columns.Add("NORM_ID", GetType(Integer))
        Return dt
    End Function

    ''' <summary>
    ''' Creates a bill from the order, or offers to open the bill if the order already has one,
    ''' shown by BILL_ID &gt; 0. No new bill is made when the system year is closed. After a
    ''' successful NewBill the order may get a status update, the form is refreshed, and the user
    ''' may be offered an issue slip and an automatic close, each depending on local settings.
    ''' </summary>
    Private Sub btnBill_Click(sender As Object, e As EventArgs) Handles btnBill.Click
        Try
            If m_Nalog.BILL_ID > 0 Then
                If System.Windows.Forms.MessageBox.Show("Iz naloga je već kreiran račun " + m_Nalog.BILL_LABEL + "!" & vbCrLf & "Želite li ga otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ShowBillDetail(m_Nalog.BILL_ID)
                End If
            Else
                If G_Postavke_DB.SYS_YEAR_CLOSED Then
                    System.Windows.Forms.MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Return
                End If
                If NewBill(Nothing, Nothing, m_Nalog, False, Nothing, Nothing, Nothing, Nothing, Nothing, 0) Then
                    If G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS_ID > 0 Then
                        ' The status update has its own Try, so a failure there is reported but
                        ' does not stop the refresh and the follow-up steps after the bill was
                        ' created.
                        Try
                            m_Nalog.UpdateStatus()
                        Catch ex2 As Exception
                            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex2.Message)
                        End Try
                    End If
                    RefreshData()
                    If G_Postavke_LOCAL.SERVIS_IZDATNICA_BY_NORMATIV_REMINDER Then
                        ' The issue-slip prompt appears only when the order has no issue slip yet
                        ' (IZDATNICA_ID = 0) and HaveArticalsNormativ reports articles with a
                        ' linked norm.
                        If m_Nalog.IZDATNICA_ID = 0 And HaveArticalsNormativ() Then
                            If System.Windows.Forms.MessageBox.Show("U nalogu postoje artikli za koje je vezan normativ!" & vbCrLf & "Želite li ga kreirati izdatnicu s materijalima iz normativa?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                btnIzdatnica_Click(Nothing, Nothing)
                            End If
                        End If
                    End If
                    If G_Postavke_LOCAL.NALOG_AUTO_PRINT_AND_CLOSE Then
                        ' BILL_ID is checked again after RefreshData so the form closes itself
                        ' only when a bill is now actually attached.
                        If m_Nalog.BILL_ID > 0 Then
                            btnClose_Click(Nothing, Nothing)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#Region "ARTICAL GRID"

    ''' <summary>
    ''' Finds the UI element under the mouse and walks up its parent chain. Detail opens only when
    ''' the chain contains a grid cell element, so double-clicks on headers or empty grid space do
    ''' nothing.
    ''' </summary>
    Private Sub grdStavke_DoubleClick(sender As Object, e As EventArgs) Handles grdStavke.DoubleClick
        Try
            Dim p As Point = Cursor.Position
            p = grdStavke.PointToClient(p)
            Dim oUIElement As Infragistics.Win.UIElement
            oUIElement = grdStavke.DisplayLayout.UIElement.ElementFromPoint(p)
            If oUIElement IsNot Nothing Then
                While Not oUIElement Is Nothing
                    If oUIElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        btnDetail_Click_1(Nothing, Nothing)
                        Exit While
                    ElseIf oUIElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf oUIElement.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then

                    End If
                    oUIElement = oUIElement.Parent
                End While
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the value of the cell that caused a data error with 0 and cancels the grid's own
    ''' error handling. Any exception raised while doing so is ignored.
    ''' </summary>
    Private Sub grdStavke_Error(sender As Object, e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles grdStavke.Error
        Try
            e.DataErrorInfo.Cell.Value = 0
            e.Cancel = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs when a cell's dropdown list closes. If an entry was selected, its BASE_IMPUT ID loads
    ''' the article. ID 0 leaves oArticle as Nothing, so SetRow only recomputes the row. If nothing
    ''' was selected, the typed text is kept as the row's free description and no recalculation
    ''' happens.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        If IsBussy Then Return
        Dim dr As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row
        Dim nArticalID As Integer
        Dim oArticle As FIN_Artical = Nothing
        Dim vr As BASE_IMPUT
        With e.Cell.Column.ValueList
            If .SelectedItemIndex > -1 Then
                Dim nIndex As Integer
                vr = DirectCast(.GetValue(e.Cell.Text, nIndex), BASE_IMPUT)
                If vr Is Nothing Then
                    Exit Sub
                End If
                nArticalID = vr.ID
                If nArticalID <> 0 Then
                    oArticle = New FIN_Artical(nArticalID)
                End If
            ElseIf (.SelectedItemIndex = -1) Then
                dr.Cells("OPIS").Value = e.Cell.Text
                Exit Sub
            End If
        End With
        SetRow(dr, oArticle)
        Recalculate_Bill()
        grdStavke.Focus()

    End Sub
    ''' <summary>
    ''' Reacts to edited cells. Numeric columns left blank are set to 0 first. A quantity, discount
    ''' or price change recomputes the row only when it already has an ARTIKAL_ID. A name or code
    ''' chosen from the list reloads the article. Editing OPIS resizes the row, and editing ORDER
    ''' moves the row to its new sort position.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try
            If IsBussy Then Return
            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PAK_NUM" Or e.Cell.Column.Key = "MPC_RABAT" Or e.Cell.Column.Key = "MPC" Or e.Cell.Column.Key = "PRICE" Then
                If e.Cell.Text = "" Then
                    e.Cell.Value = 0
                End If
            End If
            'artikal količina rabat
            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PRICE" Then
                If IsNumeric(e.Cell.Text) Then
                    If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing)
                    End If
                    Recalculate_Bill()
                ElseIf e.Cell.Text = "" Then
                    e.Cell.Value = 0
                    SetRow(e.Cell.Row, Nothing)
                    Recalculate_Bill()
                End If
            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Then
                'artikal
                Dim dr As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row
                Dim nArticalID As Integer
                Dim oArticle As FIN_Artical = Nothing
                Dim vr As BASE_IMPUT
                With e.Cell.Column.ValueList
                    If .SelectedItemIndex > -1 Then
                        ' Here the article is read by the resolved list's selected index, not by
                        ' the cell text as in the close-up handler.
                        vr = DirectCast(e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex), BASE_IMPUT)
                        nArticalID = vr.ID
                        If nArticalID <> 0 Then
                            oArticle = New FIN_Artical(nArticalID)
                        End If
                    ElseIf (.SelectedItemIndex = -1) Then
                        Exit Sub
                    End If
                End With
                SetRow(dr, oArticle)
                Recalculate_Bill()
                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "OPIS" Then
                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "ORDER" Then
                e.Cell.Row.RefreshSortPosition()
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Keeps the cell in edit mode after invalid input so the user can correct the value before
    ''' leaving the cell.
    ''' </summary>
    Private Sub grdStavke_CellDataError(sender As Object, e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try

            e.StayInEditMode = True
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try
            ' Deleting only sets the row's DELETED flag and does not remove the row. UpdateData
            ' then commits the pending grid edit to the bound data.
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
                Recalculate_Bill()
                grdStavke.Focus()
                grdStavke.UpdateData()
            ElseIf e.Cell.Column.Key = "ART_NAZIV" Then
                If grdStavke.ActiveRow IsNot Nothing Then
                    ' The article detail is opened for the SNA_ART_ID of the active row, not
                    ' necessarily the row whose button was clicked, so nothing opens when no row
                    ' is active.
                    Dim n As Integer = CInt(GetValue(grdStavke.ActiveRow, "SNA_ART_ID"))
                    ShowArticalDetail(n, 0)
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub grdStavke_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            SetDataGridAppearence()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Applies colours, a two-line header, a hidden group-by box and a fixed summary footer to the
    ''' grid. The TOTAL_MPC sum is added only when the column exists and the summary is not already
    ''' present, so repeated InitializeLayout calls do not add it twice.
    ''' </summary>
    Sub SetDataGridAppearence()
        Try

            GridSettingsColors(grdStavke, True)
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2
            grdStavke.DisplayLayout.Bands(0).GroupHeadersVisible = False
            grdStavke.DisplayLayout.GroupByBox.Hidden = True
            grdStavke.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy


            grdStavke.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            grdStavke.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed

            Dim F As String = "TOTAL_MPC"
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(F) And grdStavke.DisplayLayout.Bands(0).Columns.Exists(F) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(F, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(F), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands(0).Summaries(F).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(F).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                grdStavke.DisplayLayout.Bands(0).Summaries(F).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            End If
            GridSettingsColumns(grdStavke, "ART_NAZIV", "Artikal", 200, 0, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "USER_WORKED", "Djelatnik", 100, 1, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdStavke, "SNA_MJERA", "Mjera", 50, 2, Infragistics.Win.HAlign.Left, Nothing)
            GridSettingsColumns(grdStavke, "SNA_COUNT", "Količina", 50, 3, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "SNA_MPC", "MPC", 100, 4, Infragistics.Win.HAlign.Right, "#,##0.00")
            ' Captions containing vbCrLf depend on ColHeaderLines = 2, set above, to show on two
            ' lines.
            GridSettingsColumns(grdStavke, "SNA_DISCOUNT", "Rabat" + vbCrLf + "(%)", 50, 5, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "SNA_MPC_WITH_DISCOUNT", "MPC" + vbCrLf + "+rabat", 100, 6, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "TOTAL_MPC", "Iznos", 100, 7, Infragistics.Win.HAlign.Right, "#,##0.00")



        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the company list. When a company is chosen, the order's contact is cleared so it
    ''' cannot stay linked to a different company. The dialog is disposed after it closes, whatever
    ''' the result.
    ''' </summary>
    Private Sub btnListComp_Click(sender As Object, e As EventArgs)
        Try

            Dim frm_CL As New frm_BASE_CompanyList(1, True, False)


            If frm_CL.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frm_CL.CHOSED_COMPANY_ID > 0 Then
                    m_Nalog.COMPANY_NAME = frm_CL.CHOSED_COMPANY_NAME
                    m_Nalog.COMPANY_ID = frm_CL.CHOSED_COMPANY_ID
                    lblContact.Text = ""
                    m_Nalog.CONTACT_ID = Nothing
                End If
            End If
            frm_CL.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try
            ' The contact list opens filtered by the order's current company and name.
            Dim frm_CL As New frm_BASE_ContactList(m_Nalog.COMPANY_ID, m_Nalog.COMPANY_NAME, True)

            If frm_CL.ShowDialog() = Windows.Forms.DialogResult.OK Then

                If Not frm_CL.CHOSED_CONTACT_ID.Equals(Nothing) Then
                    m_Nalog.CONTACT_NAME = frm_CL.CHOSED_CONTACT_NAME
                    lblContact.Text = frm_CL.CHOSED_CONTACT_NAME

                    m_Nalog.CONTACT_ID = frm_CL.CHOSED_CONTACT_ID


                    'VALIDACIJA KONTAKTA

                    If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MAIL = True Or G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MOB = True Then
                        ' Builds one message listing missing mobile and e-mail data. If only the
                        ' e-mail is missing, RES starts with a line break, which Trim removes. On
                        ' OK the contact detail opens for editing. Errors in this check are
                        ' ignored, so the chosen contact stays set.
                        Try
                            Dim RES As String = ""
                            If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MOB = True And frm_CL.CHOSED_CONTACT_MOBILE = "" Then
                                RES = "Kontakt nema unesen broj mobitela!"
                            End If
                            If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MAIL = True And frm_CL.CHOSED_CONTACT_MAIL = "" Then
                                RES = RES & vbCrLf & "Kontakt nema unesen e-mail!"
                            End If
                            If RES <> "" Then
                                RES = RES.Trim & vbCrLf & "Želite li unijti podatak koji nedostaje?"
                                If System.Windows.Forms.MessageBox.Show(RES, "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                                    DRATATO.mod_Functions.ShowContactDetail(frm_CL.CHOSED_CONTACT_ID, 2, False)

                                End If

                            End If
                        Catch ex2 As Exception

                        End Try
                    End If

                    btnListUsers.Focus()
                End If

            End If
            frm_CL.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
 
#End Region

#End Region

#Region "FORM KEYBORD SHORTCUTS"

    ''' <summary>
    ''' Escape closes the form. F5 or Insert adds and F6 edits, both only when m_mode is 2. F9 saves
    ''' only when m_mode is not 2. F3 opens the article list in every mode. Any other key is passed
    ''' to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Return
        ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
            If m_mode <> 2 Then Return
            btnAdd_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            btnArticleList_Click_1(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F6 Then
            If m_mode <> 2 Then Return
            btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Then
            If m_mode = 2 Then Return
            btnSave_Click(Nothing, Nothing)

        Else
            ShowPrecaci(e)
        End If
    End Sub
#End Region

End Class
