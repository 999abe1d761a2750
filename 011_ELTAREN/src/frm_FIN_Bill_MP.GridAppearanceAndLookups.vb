' Configures the bill-item grid grdStavke for frm_FIN_Bill_MP and handles the company, contact and
' user labels, the company and contact pickers and the form's keyboard shortcuts.
' SetDataGridAppearence first sets captions, widths, positions and formats for the listed columns.
' It then decides whether rows can be added and which cells can be edited from m_mode, and in
' m_mode 1 also from m_Bill.IS_FISKAL1 and IS_FISKAL2_ERN. The pickers write the chosen company or
' contact into m_Bill and the labels, refresh m_COMPANY_RABAT, call CheckBillType and move
' dtDateValuta forward from dtDateDelivered by the company's payment deferral. m_mode, m_Bill and
' m_COMPANY_RABAT are form state that several of these handlers read and change.
Imports DRATATO
Imports DRATATO.mod_Global
Partial Public Class frm_FIN_Bill_MP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs grdStavke already bound, so that band 0 holds every column named below. That includes
    ''' DESCRIPTION_ADDITIONAL, RED and ORDER, which get no GridSettingsColumns call here and are
    ''' only looked up by key.
    ''' </summary>
    Public Sub SetDataGridAppearence()
        Try
            ' True only in m_mode 2. It is passed to GridSettingsColumns for NAZIV in the same
            ' argument slot where DELETE gets a literal True.
            Dim SHOW_QAUNTITY_SKL As Boolean

            GridSettingsColors(grdStavke, True)
            ' Two header lines let the captions built with vbNewLine, such as "Kol." & vbNewLine &
            ' "na skladištu", show both parts.
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2
            grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
            grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.Inset

            If m_mode = 2 Then
                SHOW_QAUNTITY_SKL = True
            Else
                SHOW_QAUNTITY_SKL = False
            End If

            ' This value is a default only, because each m_mode branch below sets AllowAddNew
            ' again. It stays in effect only when m_mode is none of 1, 2 or 3.
            grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
            ' Position arguments run from 0 to 14, with 4 unused. The trailing G_Postavke_LOCAL
            ' flags are passed only for the optional columns: bar code, code, description, stock
            ' quantity, packages and PDV.
            GridSettingsColumns(grdStavke, "ART_BAR_KOD", "Bar kod", 100, 0, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.SHOW_BAR_KOD)
            GridSettingsColumns(grdStavke, "CODE", "Šifra", 100, 1, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_SIFRA)
            GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 200, 2, Infragistics.Win.HAlign.Left, Nothing, SHOW_QAUNTITY_SKL)
            GridSettingsColumns(grdStavke, "OPIS", "Opis", 200, 3, Infragistics.Win.HAlign.Left, Nothing, False, G_Postavke_LOCAL.Show_OPIS)
            GridSettingsColumns(grdStavke, "JED_MJERE", "Jed.", 50, 5, Infragistics.Win.HAlign.Left, Nothing)
            ' The last argument is True only when m_mode is 3 and
            ' FIN_SHOW_SKLADISTE_STANJE_ON_INSERT is set. For example, m_mode 2 with the setting
            ' on gives False.
            GridSettingsColumns(grdStavke, "QUANTITY_SKL", "Kol." & vbNewLine & "na skladištu", 40, 6, Infragistics.Win.HAlign.Right, "#,##0.00#", False, m_mode = 3 And G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT)
            ' "#,##0.00#" shows two or three decimals with thousands grouping, so 1234.5 displays
            ' as 1,234.50 and 2.125 as 2.125.
            GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 40, 7, Infragistics.Win.HAlign.Right, "#,##0.00#")
            GridSettingsColumns(grdStavke, "PAK_NUM", "Pakiranja", 50, 8, Infragistics.Win.HAlign.Right, "#,##0.00#", False, G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_BILL)
            GridSettingsColumns(grdStavke, "MPC", "MPC", 50, 9, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "RABAT", "Rabat" & vbNewLine & "(%)", 50, 10, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "MPC_RABAT", "MPC" & vbNewLine & "- rabat", 50, 11, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "PDV", "PDV", 40, 12, Infragistics.Win.HAlign.Right, Nothing, False, G_Postavke_LOCAL.Show_PDV)
            GridSettingsColumns(grdStavke, "TOTAL_MPC", "Iznos", 60, 13, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "DELETE", "Izbriši", 30, 14, Infragistics.Win.HAlign.Center, Nothing, True)

            grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY_SKL").CellAppearance.BackColor = Color.LightGreen

            ' m_mode 2 locks the grid: there is no add row, the listed columns become NoEdit and
            ' the delete column is hidden. Columns not named here, such as JED_MJERE, PDV and
            ' TOTAL_MPC, keep the activation they already had.
            If m_mode = 2 Then
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PAK_NUM").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("MPC").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
            ElseIf m_mode = 3 Then
                ' m_mode 3 turns adding and editing back on. ORDER and MPC are not set in this
                ' branch, so they keep whatever activation they had before.
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PAK_NUM").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
            ElseIf m_mode = 1 Then
                ' When either m_Bill check returns True, m_mode 1 locks the grid the same way
                ' m_mode 2 does, except that OPIS stays editable. Or evaluates both calls.
                If m_Bill.IS_FISKAL1() Or m_Bill.IS_FISKAL2_ERN() Then
                    grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
                    grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PAK_NUM").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("MPC").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
                Else
                    ' When neither check is True, the rows are fully editable, including ORDER.
                    ' MPC is not touched and keeps its earlier activation.
                    grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
                    grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("PAK_NUM").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    ' MPC_RABAT becomes editable only when FIN_ALLOW_PRICE_CHANGE is on. Without
                    ' it the column keeps its previous activation, for example NoEdit left by an
                    ' earlier call made while m_mode was 2.
                    If G_Postavke_DB.FIN_ALLOW_PRICE_CHANGE Then grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
                End If
            End If

            ' DELETE is given button style in every mode, including modes where it was just
            ' hidden.
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center

            ' OPIS and DESCRIPTION_ADDITIONAL get multi-line cells, auto-sizing editors and
            ' AutoFree row sizing, so long text makes the row taller instead of being cut off.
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
            ' With Suggest and the Contains filter, typed text matches suggestions anywhere inside
            ' a name or code, not only at the start.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            ' Rows get no spacing before them and 1 after, which leaves a thin gap between item
            ' rows.
            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1

            ' With OS themes off, the colors set by GridSettingsColors and the light green
            ' QUANTITY_SKL cells are drawn as configured.
            grdStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.False

        Catch ex As Exception
            ' Any exception stops the remaining settings. The message is shown and the grid keeps
            ' only what was applied up to that point.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblCompany_Click(sender As Object, e As EventArgs) Handles lblCompany.Click
        Try
            ' Opens the company detail only for a positive COMPANY_ID, so a bill without a company
            ' (0) does nothing. Exceptions are caught and dropped without a message.
            If m_Bill.COMPANY_ID > 0 Then ShowCompanyDetail(m_Bill.COMPANY_ID)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblContact_Click(sender As Object, e As EventArgs) Handles lblContact.Click
        Try
            ' Comparing with Nothing compares with the default value of CONTACT_ID's type, for
            ' example 0 for a number, so an unset contact is skipped. The 2 is passed through
            ' unchanged, and errors are dropped silently as in lblCompany_Click.
            If m_Bill.CONTACT_ID <> Nothing Then ShowContactDetail(m_Bill.CONTACT_ID, 2)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handles lblUserFactured.Click despite the method's name. It passes USR_ID_FACTURED on
    ''' without any check and reports any failure.
    ''' </summary>
    Private Sub lblUserCreated_Click(sender As Object, e As EventArgs) Handles lblUserFactured.Click
        Try
            ShowUserDetail(m_Bill.USR_ID_FACTURED)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try
            ' The Using block disposes the picker even when an exception leaves the handler.
            ' Nothing changes unless the dialog returns OK with a positive CHOSED_COMPANY_ID.
            Using frm As New frm_BASE_CompanyList(1, True)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_COMPANY_ID > 0 Then
                    m_Bill.COMPANY_NAME = frm.CHOSED_COMPANY_NAME
                    lblCompany.Text = frm.CHOSED_COMPANY_NAME
                    m_Bill.COMPANY_ID = frm.CHOSED_COMPANY_ID
                    ' When FIN_AUTO_RABAT is on and the chosen company has a head company, the
                    ' discount is whatever GetCompanyRbat returns for the head company. Otherwise
                    ' it is the chosen company's own CHOSED_COMPANY_RABAT. And evaluates both
                    ' conditions.
                    If frm.HEAD_COMPANY_ID > 0 And G_Postavke_DB.FIN_AUTO_RABAT Then
                        m_COMPANY_RABAT = GetCompanyRbat(frm.HEAD_COMPANY_ID)
                    Else
                        m_COMPANY_RABAT = frm.CHOSED_COMPANY_RABAT
                    End If
                    ' The contact is cleared on every company change. btnListContacts hands
                    ' m_Bill.COMPANY_ID to its picker, so the user picks again for the new
                    ' company.
                    lblContact.Text = ""
                    m_Bill.CONTACT_ID = Nothing
                    ' When either m_Bill check returns True, the bill type is not rechecked and
                    ' the existing rows keep their discounts.
                    If Not (m_Bill.IS_FISKAL1() Or m_Bill.IS_FISKAL2_ERN()) Then
                        CheckBillType()
                        ' Existing rows get the discount only after the user answers Yes. For
                        ' example, m_COMPANY_RABAT 7.5 with three rows sets RABAT to 7.5 in all
                        ' three, replacing any value a row had. A zero discount or an empty grid
                        ' skips the question.
                        If m_COMPANY_RABAT > 0 And grdStavke.Rows.Count > 0 Then
                            If MessageBox.Show("Za firmu je odobren popust od " & DoubleToString(m_COMPANY_RABAT) & " %." & vbNewLine & "Želite li unesenim stavkama dodjeliti popust? ", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.None) = Windows.Forms.DialogResult.Yes Then
                                For i As Integer = 0 To grdStavke.Rows.Count - 1
                                    grdStavke.Rows(i).Cells("RABAT").Value = m_COMPANY_RABAT
                                Next
                            End If
                        End If
                    End If

                    ' A positive deferral sets the due date to the delivery date plus that many
                    ' days, so ODGODA_PLACANJA 30 gives a due date 30 days after delivery. With 0,
                    ' dtDateValuta keeps its current value.
                    If frm.CHOSED_COMPANY_ODGODA_PLACANJA > 0 Then
                        Dim DtDD As DateTime = CDate(dtDateDelivered.Value)
                        DtDD = DtDD.AddDays(frm.CHOSED_COMPANY_ODGODA_PLACANJA)
                        dtDateValuta.Value = DtDD
                    End If
                End If
            End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try
            ' The contact picker receives the bill's current company id and name. frm is disposed
            ' after its result has been read.
            Dim frm As New frm_BASE_ContactList(m_Bill.COMPANY_ID, m_Bill.COMPANY_NAME, True)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Not ... = Nothing rejects a contact id equal to its type's default, which is the
                ' same test lblContact_Click uses.
                If Not frm.CHOSED_CONTACT_ID = Nothing Then
                    m_Bill.CONTACT_NAME = frm.CHOSED_CONTACT_NAME
                    lblContact.Text = frm.CHOSED_CONTACT_NAME
                    m_Bill.CONTACT_ID = frm.CHOSED_CONTACT_ID
                    ' The contact's company replaces the bill's company only while the company
                    ' picker button is visible. As in btnListComp, the discount (the head
                    ' company's with FIN_AUTO_RABAT), the bill type and the due date follow it.
                    If btnListComp.Visible Then
                        m_Bill.COMPANY_NAME = frm.CHOSED_COMPANY_NAME
                        lblCompany.Text = frm.CHOSED_COMPANY_NAME
                        m_Bill.COMPANY_ID = frm.CHOSED_COMPANY_ID
                        ' The discount and deferral come from a BASE_Company loaded by the new id,
                        ' not from the picker. Unlike btnListComp, CheckBillType runs here without
                        ' the IS_FISKAL checks, and rows already in the grid are not offered the
                        ' new discount.
                        Dim oComp As New BASE_Company(m_Bill.COMPANY_ID, "")
                        m_COMPANY_RABAT = If(oComp.HEAD_COMPANY_ID > 0 And G_Postavke_DB.FIN_AUTO_RABAT, oComp.HeadCompany_RABAT, oComp.COMP_RABAT)
                        CheckBillType()
                        If oComp.ODGODA_PLACANJA > 0 Then dtDateValuta.Value = CDate(dtDateDelivered.Value).AddDays(oComp.ODGODA_PLACANJA)
                    End If
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This handler sees keys pressed while a child control has focus only if the form's KeyPreview
    ''' is on. The Click handlers below are called with Nothing as sender and e, so they must work
    ''' without those arguments.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F3 Then
            btnArticleList_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F6 Then
            ' F6 calls btnEdit_Click only in m_mode 2, while F5 and F9 call btnSave_Click in every
            ' mode except 2, so the two shortcuts never both apply.
            If Not m_mode = 2 Then Exit Sub
            btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then
            If m_mode = 2 Then Exit Sub
            btnSave_Click(Nothing, Nothing)
        Else
            ' Any other key goes to ShowPrecaci with the original event arguments.
            ShowPrecaci(e)
        End If
    End Sub

End Class
