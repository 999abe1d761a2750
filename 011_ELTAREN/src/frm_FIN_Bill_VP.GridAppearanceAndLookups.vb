' Sets up the bill item grid grdStavke and handles the form's label and picker clicks for a bill
' held in m_Bill. SetDataGridAppearence decides column layout, widths, autocomplete and which
' cells can be edited from m_mode, the fiscal flags on m_Bill and the local and database settings
' objects. The label handlers open detail views for ids stored on m_Bill. The company and contact
' pickers write the chosen ids and names back to m_Bill and refresh the shared m_COMPANY_RABAT,
' m_COMPANY_ODGODA and m_dt_CompanyCjenik, which then drive row discounts and the value date.
' SetDataGridAppearence can only run once the grid's band holds every column key it names.
Imports DRATATO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_FIN_Bill_VP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every column key used here must exist in band 0, including DESCRIPTION_ADDITIONAL, RED and
    ''' ORDER, which are not passed to GridSettingsColumns. A missing key throws, and the handler at
    ''' the end then stops the remaining setup. m_mode 2 locks the grid. m_mode 3 opens it for
    ''' editing. m_mode 1 locks or opens it depending on the bill's fiscal flags. Any other m_mode
    ''' value leaves the edit and add-row settings as they were.
    ''' </summary>
    Public Sub SetDataGridAppearence()
        Try
            mod_GUI.GridSettingsColors(grdStavke, True)
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2
            ' bActivation is True only in mode 2. It is passed only for the NAZIV column.
            Dim bActivation As Boolean
            If m_mode = 2 Then
                bActivation = True
            Else
                bActivation = False
            End If
            grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.Inset
            ' Positions run from 0 to 14, with 5, 8 and 11 unused. Where a last argument is given,
            ' it comes from a local settings flag, except for NAZIV and DELETE, which pass True.
            mod_GUI.GridSettingsColumns(grdStavke, "ART_BAR_KOD", "Bar kod", 100, 0, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.SHOW_BAR_KOD)
            mod_GUI.GridSettingsColumns(grdStavke, "CODE", "Šifra", 100, 1, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_SIFRA)
            mod_GUI.GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 200, 2, HAlign.Left, Nothing, bActivation, True)
            mod_GUI.GridSettingsColumns(grdStavke, "OPIS", "Opis", 200, 3, HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_OPIS)
            mod_GUI.GridSettingsColumns(grdStavke, "JED_MJERE", "Jed.", 50, 4, HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 40, 6, HAlign.Right, "#,##0.00#")
            mod_GUI.GridSettingsColumns(grdStavke, "PAK_NUM", "Pak.", 40, 7, HAlign.Right, Nothing, False, G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_BILL)
            mod_GUI.GridSettingsColumns(grdStavke, "PRICE", "VPC", 50, 9, HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdStavke, "RABAT", "Rabat" & vbNewLine & "(%)", 50, 10, HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdStavke, "PDV", "PDV", 40, 12, HAlign.Right, Nothing, False, G_Postavke_LOCAL.Show_PDV)
            mod_GUI.GridSettingsColumns(grdStavke, "TOTAL", "Iznos", 60, 13, HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdStavke, "DELETE", "Izbriši", 30, 14, HAlign.Center, Nothing, True, True)
            ' These widths are set after GridSettingsColumns, so they override the widths passed
            ' above. With OPIS shown, NAZIV and CODE get 100 each and OPIS gets 200, a total of
            ' 400. Without OPIS, NAZIV and CODE get 200 each, still 400 in total.
            If G_Postavke_LOCAL.Show_OPIS = True Then
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Width = 100
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Width = 100
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Width = 200
            Else
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Width = 200
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Width = 200
            End If

            ' With the Contains filter, suggestions match text anywhere in the value rather than
            ' only at its start. For example, typing 23 suggests a code such as A1234.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains
            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            ' In mode 2, clicks select whole rows and no add row is offered. Every data column,
            ' including PRICE, is disabled, and the delete button column is hidden.
            If m_mode = 2 Then
                grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No

                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("PAK_NUM").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").CellActivation = Activation.Disabled

                grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Activation.Disabled
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
            ElseIf m_mode = 3 Then
                grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PAK_NUM").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Activation.AllowEdit
                ' PRICE becomes editable only when the database setting allows price changes.
                ' Otherwise its activation is not set here and keeps whatever value it already
                ' had.
                If G_Postavke_DB.FIN_ALLOW_PRICE_CHANGE Then grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
            ElseIf m_mode = 1 Then
                ' Or evaluates both flags. If either fiscal flag is set, the grid is locked as in
                ' mode 2.
                If m_Bill.IS_FISKAL1 Or m_Bill.IS_FISKAL2_ERN Then
                    grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
                    grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                    grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.Disabled
                    grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Activation.Disabled
                    grdStavke.DisplayLayout.Bands(0).Columns("PAK_NUM").CellActivation = Activation.Disabled
                    ' OPIS stays editable on a fiscal bill. It is the only column not disabled in
                    ' this branch.
                    grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Activation.Disabled
                    grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Activation.Disabled
                    grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Activation.Disabled
                    grdStavke.DisplayLayout.Bands(0).Columns("PDV").CellActivation = Activation.Disabled
                    grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.Disabled
                    grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Activation.Disabled
                    grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Activation.Disabled
                    grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Activation.Disabled
                    grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True

                Else

                    ' A non-fiscal bill in mode 1 gets the same editable setup as mode 3,
                    ' including the price-change setting check.
                    grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
                    grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
                    grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PAK_NUM").CellActivation = Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PDV").CellActivation = Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Activation.AllowEdit
                    If G_Postavke_DB.FIN_ALLOW_PRICE_CHANGE Then grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
                End If
            End If

            ' The delete column is always styled as a red, bold, underlined button, even in the
            ' modes where it is hidden.
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ForeColor = Color.Red
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Header.Caption = "Izbriši"
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = HAlign.Center

            ' OPIS and DESCRIPTION_ADDITIONAL are multi-line and grow while being edited, so long
            ' descriptions wrap instead of being cut off.
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            ' A column's Layout is the grid's own layout. These RowSizing and AutoFitStyle lines,
            ' here and for NAZIV, CODE and ART_BAR_KOD below, therefore set grid-wide values: rows
            ' size freely to their content and columns resize to fill the grid width.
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

            ' There is no gap before a row and a 1-pixel gap after it.
            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1

            ' Turning off OS themes lets the grid draw with its own appearance settings, including
            ' the colours applied by GridSettingsColors, instead of the system theme.
            grdStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.False


        Catch ex As Exception
            ' Any failure, such as a missing column key, shows the message, and every setting
            ' after the failing line is skipped.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try

    End Sub

    Private Sub lblPonuda_Click(sender As Object, e As EventArgs) Handles lblPonuda.Click
        ' There is no Try block here, so an exception from the detail call is not caught in this
        ' handler.
        mod_Functions.ShowOfferDetail(m_Bill.OFFER_ID)
    End Sub

    'Firma
    Private Sub lblCompany_Click(sender As Object, e As EventArgs) Handles lblCompany.Click
        Try
            ' The detail view opens only for a company id above zero. Errors are ignored without a
            ' message.
            If Not m_Bill.COMPANY_ID <= 0 Then DRATATO.mod_Functions.ShowCompanyDetail(m_Bill.COMPANY_ID)

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    Private Sub lblContact_Click(sender As Object, e As EventArgs) Handles lblContact.Click
        Try
            ' The contact detail is skipped when CONTACT_ID equals Nothing, which for a value type
            ' is its default value. Errors are ignored without a message.
            If Not m_Bill.CONTACT_ID.Equals(Nothing) Then DRATATO.mod_Functions.ShowContactDetail(m_Bill.CONTACT_ID, 2, False)

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if it is attached to an event with
    ''' AddHandler.
    ''' </summary>
    Private Sub lblUserCreated_Click(sender As Object, e As EventArgs)
        Try
            DRATATO.mod_Functions.ShowUserDetail(m_Bill.USR_ID_CREATED)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub lblSellerOrder_Click(sender As Object, e As EventArgs) Handles lblSellerOrder.Click
        mod_Functions.ShowSellerOrderDetail(m_Bill.SO_ID)
    End Sub


    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try
            ' Using disposes the picker even if an exception is thrown after ShowDialog.
            Using FRM As New frm_BASE_CompanyList(1, True, False)
            If FRM.ShowDialog() = DialogResult.OK Then
                ' A confirmed dialog with no company id above zero changes nothing on the bill.
                If FRM.CHOSED_COMPANY_ID > 0 Then
                    m_Bill.COMPANY_NAME = FRM.CHOSED_COMPANY_NAME
                    lblCompany.Text = FRM.CHOSED_COMPANY_NAME
                    m_Bill.COMPANY_ID = FRM.CHOSED_COMPANY_ID
                    ' The contact is cleared so that a contact from the previously chosen company
                    ' does not stay on the bill.
                    lblContact.Text = ""
                    m_Bill.CONTACT_ID = Nothing
                    ' The checks below read m_COMPANY_RABAT and m_COMPANY_ODGODA after this call.
                    ' The shared price-list table, discount and delay therefore reflect the new
                    ' company before rows or dates are touched.
                    mod_Functions.SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Bill.COMPANY_ID, m_COMPANY_ODGODA)

                    ' Fiscal bills never get the discount prompt, which matches their locked RABAT
                    ' column.
                    If Not (m_Bill.IS_FISKAL1 Or m_Bill.IS_FISKAL2_ERN) Then
                        ' The prompt needs a discount above zero, at least one item row and no
                        ' price lists enabled in the database settings. And evaluates all three
                        ' conditions.
                        If m_COMPANY_RABAT > 0 And grdStavke.Rows.Count > 0 And Not G_Postavke_DB.FIN_HAVE_CJENICI Then
                            If MessageBox.Show("Za firmu je odobren popust od " & DoubleToString(m_COMPANY_RABAT) & _
                                         " %." & vbNewLine & "Želite li unesenim stavkama dodjeliti popust? ", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.None) = Windows.Forms.DialogResult.Yes Then
                                Dim i As Integer
                                ' Every row's RABAT is overwritten, including rows that already
                                ' had their own discount. With a company discount of 5, each row
                                ' ends up with 5.
                                For i = 0 To grdStavke.Rows.Count - 1
                                    grdStavke.Rows(i).Cells("RABAT").Value = m_COMPANY_RABAT
                                Next i
                            End If
                        End If
                    End If
                    ' The value date becomes the delivery date plus the company's delay in days.
                    ' For example, a delay of 30 moves it 30 days past delivery, across a month
                    ' end if needed. A delay of zero or less leaves the value date unchanged.
                    If m_COMPANY_ODGODA > 0 Then
                        Dim dDate As Date = CDate(dtDateDelivered.Value)
                        dDate = dDate.AddDays(m_COMPANY_ODGODA)
                        dtDateValuta.Value = dDate
                    End If
                End If
            End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try
            ' The contact list is opened for the bill's current company id and name.
            Dim FRM As New frm_BASE_ContactList(m_Bill.COMPANY_ID, m_Bill.COMPANY_NAME, True)
            If FRM.ShowDialog = DialogResult.OK Then
                ' A confirmed dialog whose contact id equals Nothing leaves the bill unchanged.
                If Not FRM.CHOSED_CONTACT_ID.Equals(Nothing) Then
                    m_Bill.CONTACT_NAME = FRM.CHOSED_CONTACT_NAME
                    lblContact.Text = FRM.CHOSED_CONTACT_NAME
                    m_Bill.CONTACT_ID = FRM.CHOSED_CONTACT_ID
                    ' The contact's company replaces the bill's company only while company
                    ' selection is visible, its discount, delay and price list are reloaded, and
                    ' the delay sets the value date as in btnListComp.
                    If btnListComp.Visible Then
                        m_Bill.COMPANY_NAME = FRM.CHOSED_COMPANY_NAME
                        lblCompany.Text = FRM.CHOSED_COMPANY_NAME
                        m_Bill.COMPANY_ID = FRM.CHOSED_COMPANY_ID
                        mod_Functions.SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Bill.COMPANY_ID, m_COMPANY_ODGODA)
                        If m_COMPANY_ODGODA > 0 Then dtDateValuta.Value = CDate(dtDateDelivered.Value).AddDays(m_COMPANY_ODGODA)
                    End If
                End If
            End If
            FRM.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub

End Class
