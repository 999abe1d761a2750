' Sets up the item grid grdStavke for the form's mode and handles the clicks that open details or
' pick a company and contact for m_Bill. SetDataGridAppearence reads m_mode, m_Bill's fiscal flags
' and the global setting objects, so those must be set before it runs, and every column it names
' must already exist in band 0. The company and contact pickers write the chosen IDs and names
' into m_Bill and the labels. They then call SetCompany_AutoRabat_PosebniCjenik, after which the
' code reads m_COMPANY_RABAT and m_COMPANY_ODGODA to apply the discount and the due date. The
' form's key handler sends function keys to the edit, save and article-list handlers, gated by
' m_mode.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinDataSource
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinMonthCalendar
Imports Newtonsoft.Json
Imports DRATATO
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main


Partial Public Class frm_FIN_Bill_VP_Otpremnica_BS
    Inherits System.Windows.Forms.Form


    'mode
    '2 - view
    '3 - nova
    '1 - edit

    Public Sub SetDataGridAppearence()
        ' Columns are looked up by key, so a key missing from band 0 throws here and jumps to the
        ' Catch. Settings applied before that point stay in effect and the rest are skipped.
        Try
            Call mod_GUI.GridSettingsColors(Me.grdStavke, True)
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2
            grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.Inset
            grdStavke.DisplayLayout.Override.CellClickAction = UltraWinGrid.CellClickAction.EditAndSelectText

            ' True only in view mode (2). It is passed only to the NAZIV column, in the argument
            ' slot where the other columns pass False and DELETE passes True.
            Dim m_visible As Boolean
            If m_mode = 2 Then
                m_visible = True
            Else
                m_visible = False
            End If

            ' The arguments are key, caption, width, position and alignment, then the display
            ' format and the extra flags. The ninth argument takes a local setting per column. The
            ' positions used run 0 to 7, then 9, 10, 12, 13 and 14.
            Call mod_GUI.GridSettingsColumns(Me.grdStavke, "ART_BAR_KOD", "Bar kod", 100, 0, HAlign.Left, Nothing, False, G_Postavke_LOCAL.SHOW_BAR_KOD, 0, False, False, False, False)

            Call mod_GUI.GridSettingsColumns(Me.grdStavke, "CODE", "Šifra", 100, 1, HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_SIFRA, 0, False, False, False, False)
            Call mod_GUI.GridSettingsColumns(Me.grdStavke, "NAZIV", "Artikal", 200, 2, HAlign.Left, Nothing, m_visible, True, 0, False, False, False, False)
            Call mod_GUI.GridSettingsColumns(Me.grdStavke, "OPIS", "Opis", 200, 3, HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_OPIS, 0, False, False, False, False)
            Call mod_GUI.GridSettingsColumns(Me.grdStavke, "JED_MJERE", "Jed.", 50, 4, HAlign.Left, Nothing)
            Call mod_GUI.GridSettingsColumns(Me.grdStavke, "QUANTITY", "Kol.", 40, 5, HAlign.Right, "#,##0.00#")
            ' The ninth argument is True only in new mode (3) when
            ' FIN_SHOW_SKLADISTE_STANJE_ON_INSERT is also set, so in view and edit mode the
            ' stock-quantity column gets False here.
            Call mod_GUI.GridSettingsColumns(Me.grdStavke, "QUANTITY_SKL", "Kol." & vbNewLine & "na skladištu", 40, 6, HAlign.Right, "#,##0.00#",
                   False, ((m_mode = 3) And G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT), 0, False, False, False, False)
            Call mod_GUI.GridSettingsColumns(Me.grdStavke, "PAK_NUM", "Pakiranja", 50, 7, HAlign.Right, "#,##0.00",
                    False, G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_BILL, 0, False, False, False, False)

            Call mod_GUI.GridSettingsColumns(Me.grdStavke, "PRICE", "VPC", 50, 9, HAlign.Right, "#,##0.00")
            Call mod_GUI.GridSettingsColumns(Me.grdStavke, "RABAT", "Rabat" & vbNewLine & "(%)", 50, 10, HAlign.Right, "#,##0.00")
            Call mod_GUI.GridSettingsColumns(Me.grdStavke, "PDV", "PDV", 40, 12, HAlign.Right, Nothing, False, G_Postavke_LOCAL.Show_PDV, 0, False, False, False, False)
            Call mod_GUI.GridSettingsColumns(Me.grdStavke, "TOTAL", "Iznos", 60, 13, HAlign.Right, "#,##0.00")

            Call mod_GUI.GridSettingsColumns(Me.grdStavke, "DELETE", "Izbriši", 30, 14, HAlign.Center, Nothing, True, True, 0, False, False, False, False)

            ' The stock-quantity column is colored whatever the mode, so this line runs even when
            ' the flag above is False.
            grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY_SKL").CellAppearance.BackColor = Color.LightGreen

            ' Each branch sets AllowAddNew, per-column CellActivation and the DELETE column's
            ' visibility. DESCRIPTION_ADDITIONAL, RED and ORDER are not configured above, but they
            ' are still indexed here, so they must be in the band. If m_mode is not 1, 2 or 3,
            ' none of these settings are touched.
            If m_mode = 2 Then
                ' View mode removes the add row and locks every listed column. QUANTITY_SKL is not
                ' listed, so its activation is left as it was.
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PAK_NUM").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit

                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
            ElseIf m_mode = 3 Then
                ' New mode puts the template add row at the bottom and unlocks the listed columns.
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PAK_NUM").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                ' PRICE becomes editable only when FIN_ALLOW_PRICE_CHANGE is set. Otherwise its
                ' activation is not reset, so if this grid was configured in view mode earlier,
                ' PRICE stays NoEdit.
                If G_Postavke_DB.FIN_ALLOW_PRICE_CHANGE Then grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit

                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
            ElseIf m_mode = 1 Then
                ' In edit mode, a bill with either fiscal flag is locked as in view mode. The one
                ' difference is that OPIS stays editable.
                If m_Bill.IS_FISKAL1 Or m_Bill.IS_FISKAL2_ERN Then
                    grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
                    grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PDV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PAK_NUM").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit

                    grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
                Else
                    ' A non-fiscal bill in edit mode gets the same editability as new mode,
                    ' including the conditional PRICE rule.
                    grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
                    grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PAK_NUM").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PDV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    If G_Postavke_DB.FIN_ALLOW_PRICE_CHANGE Then grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit

                    grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
                End If

            End If


            ' DELETE is shown as a button with red, bold, underlined text. It is styled in every
            ' mode, but it is hidden in view mode and for fiscal bills in edit mode.
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Style = UltraWinGrid.ColumnStyle.Button
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ForeColor = Color.Red
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Header.Caption = "Izbriši"
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = HAlign.Center
            ' OPIS and DESCRIPTION_ADDITIONAL are multi-line and grow while being edited, with
            ' free row sizing, so long text makes the row taller instead of being cut off.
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

            ' These widths override the ones passed to GridSettingsColumns. With OPIS shown, NAZIV
            ' and CODE are 100 each and OPIS is 200. Otherwise NAZIV and CODE are 200 each, which
            ' doubles the 100 first given to CODE.
            If G_Postavke_LOCAL.Show_OPIS Then
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Width = 100
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Width = 100
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Width = 200
            Else
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Width = 200
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Width = 200
            End If

            ' Suggest mode with the Contains filter lists entries that match the typed text
            ' anywhere in the value. For example, typing "12" matches both "A12" and "120".
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            ' Zero space before and one pixel after each row separates the rows. This applies to
            ' the whole layout, not only band 0.
            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1

        Catch ex As Exception
            ' Only the exception message is shown, and the form stays open with whatever settings
            ' were already applied.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Passes OFFER_ID as it is, with no zero check and no Try, unlike the company and contact
    ''' labels.
    ''' </summary>
    Private Sub lblPonuda_Click(sender As Object, e As EventArgs) Handles lblPonuda.Click
        Call ShowOfferDetail(m_Bill.OFFER_ID)
    End Sub

    Private Sub lblCompany_Click(sender As Object, e As EventArgs) Handles lblCompany.Click
        Try

            ' Only a positive COMPANY_ID opens the details. Any exception is swallowed without a
            ' message.
            If m_Bill.COMPANY_ID > 0 Then
                Call ShowCompanyDetail(m_Bill.COMPANY_ID)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblContact_Click(sender As Object, e As EventArgs) Handles lblContact.Click
        Try
            ' Guid.Empty means no contact is set, and the details are not opened in that case.
            If m_Bill.CONTACT_ID <> Guid.Empty Then Call ShowContactDetail(m_Bill.CONTACT_ID, 2, False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if it is attached elsewhere with
    ''' AddHandler.
    ''' </summary>
    Private Sub lblUserCreated_Click(sender As Object, e As EventArgs)
        Try
            Call ShowUserDetail(m_Bill.USR_ID_CREATED)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblSellerOrder_Click(sender As Object, e As EventArgs) Handles lblSellerOrder.Click
        ' Opens the details for m_Bill.SO_ID with no check on its value and no Try.
        Call ShowSellerOrderDetail(m_Bill.SO_ID)
    End Sub

    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try
            ' A modal company list. Nothing changes unless it returns OK with a positive company
            ' ID.
            Dim LISTA_COMPANY As New frm_BASE_CompanyList(mod_Global.enumAction.VP_LISTA, True, False)
            If LISTA_COMPANY.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If LISTA_COMPANY.CHOSED_COMPANY_ID > 0 Then
                    m_Bill.COMPANY_NAME = LISTA_COMPANY.CHOSED_COMPANY_NAME
                    lblCompany.Text = LISTA_COMPANY.CHOSED_COMPANY_NAME
                    m_Bill.COMPANY_ID = LISTA_COMPANY.CHOSED_COMPANY_ID
                    ' Changing the company clears the contact on both the label and the bill.
                    ' Assigning Nothing to a Guid gives Guid.Empty, which lblContact_Click treats
                    ' as no contact.
                    lblContact.Text = ""
                    m_Bill.CONTACT_ID = Nothing
                    ' Reloads the company-specific data. The code after this reads m_COMPANY_RABAT
                    ' and m_COMPANY_ODGODA as the values for the newly chosen company.
                    Call mod_Functions.SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Bill.COMPANY_ID, m_COMPANY_ODGODA)

                    ' Fiscal bills never have their row discounts changed by a company switch.
                    If Not (m_Bill.IS_FISKAL1 Or m_Bill.IS_FISKAL2_ERN) Then
                        ' The user is asked only when the company discount is positive, the grid
                        ' already has rows and price lists are not in use. For example, with a
                        ' discount of 5 and three rows, answering Yes sets RABAT to 5 in all three
                        ' rows and overwrites any discount typed earlier.
                        If m_COMPANY_RABAT > 0 And grdStavke.Rows.Count > 0 And Not G_Postavke_DB.FIN_HAVE_CJENICI Then
                            If MessageBox.Show("Za firmu je odobren popust od " & DoubleToString(m_COMPANY_RABAT) & " %." & vbNewLine &
                             "Želite li unesenim stavkama dodjeliti popust? ", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.None) = Windows.Forms.DialogResult.Yes Then
                                For i = 0 To grdStavke.Rows.Count - 1
                                    grdStavke.Rows(i).Cells("RABAT").Value = m_COMPANY_RABAT
                                Next
                            End If
                        End If
                    End If
                    ' A positive delay sets the due date to the delivery date plus that many days,
                    ' so day D with a delay of 30 gives D+30. A delay of zero or less leaves the
                    ' due date unchanged.
                    If m_COMPANY_ODGODA > 0 Then
                        Dim dt As Date = CDate(dtDateDelivered.Value)
                        dt = dt.AddDays(m_COMPANY_ODGODA)
                        dtDateValuta.Value = dt
                    End If

                End If

            End If
            ' Runs whether or not the dialog returned OK, once it has closed without an exception.
            LISTA_COMPANY.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try
            ' Opens the contact list with the current company's ID and name, which may still be
            ' zero or empty if no company has been picked.
            Dim LISTA_CONTACT As New frm_BASE_ContactList(m_Bill.COMPANY_ID, m_Bill.COMPANY_NAME, True)
            If LISTA_CONTACT.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' A Guid.Empty result means no contact was chosen, so the bill is left unchanged.
                If LISTA_CONTACT.CHOSED_CONTACT_ID <> Guid.Empty Then
                    m_Bill.CONTACT_NAME = LISTA_CONTACT.CHOSED_CONTACT_NAME
                    lblContact.Text = LISTA_CONTACT.CHOSED_CONTACT_NAME
                    m_Bill.CONTACT_ID = LISTA_CONTACT.CHOSED_CONTACT_ID

                    ' The company is taken from the contact only while the company picker is
                    ' shown, and its discount, price list and delay are reloaded and the delay
                    ' sets the due date as btnListComp does.
                    If btnListComp.Visible Then
                        m_Bill.COMPANY_NAME = LISTA_CONTACT.CHOSED_COMPANY_NAME
                        lblCompany.Text = LISTA_CONTACT.CHOSED_COMPANY_NAME
                        m_Bill.COMPANY_ID = LISTA_CONTACT.CHOSED_COMPANY_ID
                        ' Unlike btnListComp, this path does not offer to apply the new company's
                        ' discount to rows already in the grid, and it does not check the fiscal
                        ' flags.
                        Call mod_Functions.SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Bill.COMPANY_ID, m_COMPANY_ODGODA)
                        If m_COMPANY_ODGODA > 0 Then dtDateValuta.Value = CDate(dtDateDelivered.Value).AddDays(m_COMPANY_ODGODA)
                    End If

                End If

            End If
            LISTA_CONTACT.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' This is the form's own KeyDown event. Keys pressed in child controls reach it only when
    ''' KeyPreview is enabled on the form.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F3 Then
            ' The other handlers are called with Nothing for both the sender and the event
            ' arguments, so they must not rely on either.
            Call btnArticleList_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F6 Then
            ' F6 switches to editing only from view mode. In the other modes it does nothing.
            If m_mode <> 2 Then Exit Sub
            Call btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then
            ' F5 and F9 both save, but only outside view mode.
            If m_mode = 2 Then Exit Sub
            Call btnSave_Click(Nothing, Nothing)

        Else
            ' Every other key goes to ShowPrecaci with the original event arguments.
            Call mod_Functions.ShowPrecaci(e)
        End If

    End Sub


End Class
