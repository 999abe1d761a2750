' Sets up the order-item grid grdStavke and handles the form's header links, company and contact
' pickers and keyboard shortcuts. SetDataGridAppearence first resets every column, then re-shows
' and lays out chosen columns through mod_GUI.GridSettingsColumns, then sets which cells can be
' edited from m_mode, the currency checkbox cbIS_VALUTA and global settings. In mode 2 the item
' cells stay locked; modes 1 and 3 unlock them and add a fixed add-row on top. The two pickers
' write the choice into m_SellerOrder and the labels, reload the company discount and price list,
' then call Check_DOC_MV_Type. m_SellerOrder, m_mode and m_COMPANY_RABAT are form state shared
' with the rest of the class.
Imports DRATATO.Mod_Main

Partial Public Class frm_FIN_SellerOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Can run more than once on the same grid, since StatusIco is added only when missing. It
    ''' indexes RED and ORDER without checking they exist, so the grid must already carry those
    ''' columns. Any exception is shown as a message and skips the remaining settings.
    ''' </summary>
    Sub SetDataGridAppearence()
        Try
            Dim col As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim ENABLE_EDIT_NAZIV As Boolean
            DRATATO.mod_GUI.GridSettingsColors(grdStavke, True)

            grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.Inset

            ' Every column starts hidden, right-aligned and read-only, so any column that later
            ' steps don't touch keeps these defaults.
            For Each col In grdStavke.DisplayLayout.Bands(0).Columns
                col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                col.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                col.Hidden = True

            Next
            ' Two header lines let longer captions such as "VPC valuta iznos" wrap instead of
            ' widening the column.
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2

            ' StatusIco is not part of the bound data and is added on the first call only. On
            ' later calls it already exists but the loop above has just hidden it, so it is shown
            ' again. The Bitmap type makes its cells hold images.
            If grdStavke.DisplayLayout.Bands(0).Columns.Exists("StatusIco") = False Then
                grdStavke.DisplayLayout.Bands(0).Columns.Add("StatusIco")
                grdStavke.DisplayLayout.Bands(0).Columns("StatusIco").DataType = GetType(System.Drawing.Bitmap)
            Else
                grdStavke.DisplayLayout.Bands(0).Columns("StatusIco").Hidden = False
            End If
            grdStavke.DisplayLayout.Bands(0).Columns("StatusIco").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center
            ' The ninth argument here is true only in mode 2 with the database setting
            ' SER_HAVE_OPERACIJE on. And evaluates both sides, which is harmless for plain
            ' Booleans.
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "StatusIco", "RN", 30, 0, Infragistics.Win.HAlign.Center, , True, m_mode = 2 And DRATATO.mod_Global.G_Postavke_DB.SER_HAVE_OPERACIJE, 0, True)
            ' On the following calls the same argument position carries the local Show_* settings.
            ' Turning such a setting off leaves that column as the loop left it.
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "ART_BAR_KOD", "Bar kod", 100, 1, Infragistics.Win.HAlign.Left, , False, DRATATO.mod_Global.G_Postavke_LOCAL.SHOW_BAR_KOD)
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "CODE", "Šifra", 100, 2, Infragistics.Win.HAlign.Left, , False, DRATATO.mod_Global.G_Postavke_LOCAL.Show_SIFRA)
            ' NAZIV is configured again at the end of the method with width 200, position 2 and a
            ' mode-based edit flag. That later call comes after the width branch, so its values
            ' are the ones applied last.
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 100, 3, Infragistics.Win.HAlign.Left, , False, True, , , True)
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "OPIS", "Opis", 200, 4, Infragistics.Win.HAlign.Left, , False, DRATATO.mod_Global.G_Postavke_LOCAL.Show_OPIS, , , True)
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "DESCRIPTION_ADDITIONAL", "Dodatni opis", 100, 5, Infragistics.Win.HAlign.Left, , False, DRATATO.mod_Global.G_Postavke_LOCAL.Show_OPIS_DODATNI, , , True)
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "JED_MJERE", "Jed.", 40, 6, Infragistics.Win.HAlign.Left)
            ' The currency columns follow cbIS_VALUTA.Checked as it is when this runs. Changing
            ' the checkbox later has no effect on them until this method is called again.
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "VPC_VALUTA", "VPC valuta", 50, 7, Infragistics.Win.HAlign.Right, "#,##0.##", , cbIS_VALUTA.Checked)
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PRICE", "VPC", 50, 8, Infragistics.Win.HAlign.Right, "#,##0.00")
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "PDV", "PDV", 50, 9, Infragistics.Win.HAlign.Right, "#,##0.##", , DRATATO.mod_Global.G_Postavke_LOCAL.Show_PDV)
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "MPC", "MPC", 50, 10, Infragistics.Win.HAlign.Right, "#,##0.00")
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "RABAT", "Rabat", 50, 11, Infragistics.Win.HAlign.Right, "#,##0.00")
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "MPC_RABAT", "MPC - rabat", 50, 12, Infragistics.Win.HAlign.Right, "#,##0.00")
            ' "#,##0.00#" shows two or three decimals: 1234.5 prints as "1,234.50" and 2.125 as
            ' "2.125". "#,##0.##" drops trailing zeros, so 20 prints as "20" and 12.5 as "12.5".
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 50, 13, Infragistics.Win.HAlign.Right, "#,##0.00#", , True,,,,True)

            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "VPC_VALUTA_STAVKA_TOTAL", "VPC valuta iznos", 50, 14, Infragistics.Win.HAlign.Right, "#,##0.##", , cbIS_VALUTA.Checked, , , , True)
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "TOTAL", "VP iznos", 60, 15, Infragistics.Win.HAlign.Right, "#,##0.00", , True , , , , True)
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "TOTAL_MPC", "MP iznos", 60, 16, Infragistics.Win.HAlign.Right, "#,##0.00", , True, , , , True)

            ' DELETE is placed at position 25, after all the amount columns. Each mode branch
            ' below decides whether it is visible.
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "DELETE", "", 50, 25, Infragistics.Win.HAlign.Center, , True, True)
            ' Mode 2 allows new rows but locks every item column listed and hides DELETE. Unlike
            ' modes 1 and 3, it does not set CellClickAction.
            If m_mode = 2 Then

                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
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
                grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("VPC_VALUTA").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("VPC_VALUTA_STAVKA_TOTAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
            ElseIf m_mode = 3 Then
                grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                ' With currency on, only the currency price VPC_VALUTA is editable. PRICE,
                ' MPC_RABAT and RABAT are locked.
                If cbIS_VALUTA.Checked = True Then
                    grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("VPC_VALUTA").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                Else
                    ' Without currency, PRICE becomes editable only when FIN_ALLOW_PRICE_CHANGE is
                    ' on. Otherwise this branch leaves PRICE's activation unchanged.
                    If DRATATO.mod_Global.G_Postavke_DB.FIN_ALLOW_PRICE_CHANGE = True Then
                        grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit

                    End If

                    ' In mode 3 the discount columns open only with MANUAL_RABAT_CHANGE. Mode 1
                    ' also opens them when price change is allowed.
                    If varConfig_FISKALIZACIJA.MANUAL_RABAT_CHANGE = True Then
                        grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                        grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    Else
                        grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                        grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    End If
                    grdStavke.DisplayLayout.Bands(0).Columns("VPC_VALUTA").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit

                End If
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
            ElseIf m_mode = 1 Then
                grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("RED").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("ORDER").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                If cbIS_VALUTA.Checked = True Then
                    grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    grdStavke.DisplayLayout.Bands(0).Columns("VPC_VALUTA").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                Else
                    If DRATATO.mod_Global.G_Postavke_DB.FIN_ALLOW_PRICE_CHANGE = True Then
                        grdStavke.DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit

                    End If

                    ' Or evaluates both flags. With MANUAL_RABAT_CHANGE false and
                    ' FIN_ALLOW_PRICE_CHANGE true, discounts are editable in mode 1 but stay
                    ' locked in mode 3.
                    If varConfig_FISKALIZACIJA.MANUAL_RABAT_CHANGE = True Or DRATATO.mod_Global.G_Postavke_DB.FIN_ALLOW_PRICE_CHANGE = True Then
                        grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                        grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    Else
                        grdStavke.DisplayLayout.Bands(0).Columns("MPC_RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                        grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    End If
                    grdStavke.DisplayLayout.Bands(0).Columns("VPC_VALUTA").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit

                End If
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
            End If
            ' When OPIS is shown, NAZIV and CODE get 100 each to leave room for it. When OPIS is
            ' hidden, they get 200 each.
            If DRATATO.mod_Global.G_Postavke_LOCAL.Show_OPIS = True Then
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Width = 100
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Width = 100
            Else
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Width = 200
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Width = 200
            End If


            ' Suggest with Contains offers values that contain the typed text anywhere. Typing
            ' "ab" matches "Tabla" as well as "Abc".
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1

            ' Clearing first stops sort keys left from an earlier call from taking priority. The
            ' rows are then sorted by ORDER, ascending and without grouping.
            grdStavke.DisplayLayout.Bands(0).SortedColumns.Clear()
            grdStavke.DisplayLayout.Bands(0).SortedColumns.Add("ORDER", False, False)

            grdStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
            ' ENABLE_EDIT_NAZIV is true only in mode 2. It feeds the final NAZIV call below.
            If m_mode = 2 Then
                ENABLE_EDIT_NAZIV = True
            Else
                ENABLE_EDIT_NAZIV = False
            End If
            DRATATO.mod_GUI.GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 200, 2, Infragistics.Win.HAlign.Left, , ENABLE_EDIT_NAZIV, True)


        Catch ex As Exception
            ' The error is only shown. Any grid settings after the failing step are not applied.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblPonuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPonuda.Click
        ' OFFER_ID is passed on with no check and no Try. The company and contact labels, by
        ' contrast, guard their ids.
        mod_Functions.ShowOfferDetail(m_SellerOrder.OFFER_ID)
    End Sub

    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Try

            ' A company id of 0 or less means no company, so nothing opens. Errors from the detail
            ' window are swallowed silently.
            If m_SellerOrder.COMPANY_ID > 0 Then DRATATO.mod_Functions.ShowCompanyDetail(m_SellerOrder.COMPANY_ID)


        Catch ex As Exception

        End Try


    End Sub

    Private Sub lblContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblContact.Click
        Try
            ' Guid.Empty marks "no contact", so the detail window opens only for a real contact.
            If Not m_SellerOrder.CONTACT_ID.Equals(Guid.Empty) Then
                DRATATO.mod_Functions.ShowContactDetail(m_SellerOrder.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Has no Handles clause. Unlike the label handlers above, it shows any error.
    ''' </summary>
    Private Sub lblUserCreated_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            DRATATO.mod_Functions.ShowUserDetail(m_SellerOrder.USR_ID_CREATED)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListComp.Click
        Try
            ' Opens the company list modally. The chosen company is applied only on OK with a
            ' non-zero CHOSED_COMPANY_ID.
            Dim frmx As New DRATATO.frm_BASE_CompanyList(1, True, False)
            If frmx.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frmx.CHOSED_COMPANY_ID <> 0 Then
                    m_SellerOrder.COMPANY_NAME = frmx.CHOSED_COMPANY_NAME
                    lblCompany.Text = frmx.CHOSED_COMPANY_NAME
                    m_SellerOrder.COMPANY_ID = frmx.CHOSED_COMPANY_ID
                    ' The contact is cleared because it belonged to the previously chosen company.
                    lblContact.Text = ""
                    m_SellerOrder.CONTACT_ID = Guid.Empty
                    ' Gets the new company id so the company price list table and discount can be
                    ' refreshed. The test below reads m_COMPANY_RABAT after this call.
                    mod_Functions.SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_SellerOrder.COMPANY_ID, 0)
                    ' Asks only when there is a positive company discount, at least one item row
                    ' exists and price lists (FIN_HAVE_CJENICI) are off.
                    If m_COMPANY_RABAT > 0 And grdStavke.Rows.Count > 0 And DRATATO.mod_Global.G_Postavke_DB.FIN_HAVE_CJENICI = False Then
                        If MessageBox.Show("Za firmu je odobren popust od " & DRATATO.mod_Global.DoubleToString(m_COMPANY_RABAT) & " %." & vbCrLf & "Želite li unesenim stavkama dodjeliti popust? ", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.None) = Windows.Forms.DialogResult.Yes Then
                            Dim i As Integer
                            ' Example: discount 5 with three rows writes 5 into RABAT on all
                            ' three, replacing any per-row discount.
                            For i = 0 To grdStavke.Rows.Count - 1
                                grdStavke.Rows(i).Cells("RABAT").Value = m_COMPANY_RABAT

                            Next
                        End If
                    End If

                    ' Runs after every accepted company change, whether or not the discount was
                    ' applied.
                    Check_DOC_MV_Type()
                End If
            End If
            ' The picker is released whether the dialog returned OK or not.
            frmx.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListContacts.Click
        Try
            ' The contact list opens for the current company id and name.
            Dim frmx As New DRATATO.frm_BASE_ContactList(m_SellerOrder.COMPANY_ID, m_SellerOrder.COMPANY_NAME, True)
            If frmx.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not frmx.CHOSED_CONTACT_ID.Equals(Guid.Empty) Then
                    m_SellerOrder.CONTACT_NAME = frmx.CHOSED_CONTACT_NAME
                    lblContact.Text = frmx.CHOSED_CONTACT_NAME
                    m_SellerOrder.CONTACT_ID = frmx.CHOSED_CONTACT_ID
                    ' The picked contact also sets the company, so the two stay paired. As in the
                    ' company picker, the company discount is reloaded and Check_DOC_MV_Type runs.
                    m_SellerOrder.COMPANY_NAME = frmx.CHOSED_COMPANY_NAME
                    lblCompany.Text = frmx.CHOSED_COMPANY_NAME
                    m_SellerOrder.COMPANY_ID = frmx.CHOSED_COMPANY_ID
                    mod_Functions.SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_SellerOrder.COMPANY_ID, 0)
                    Check_DOC_MV_Type()
                End If
            End If
            frmx.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shortcut handlers are called with Nothing for sender and e, so they must not rely on those
    ''' arguments.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Windows.Forms.Keys.F3 Then
            btnArticleList_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Windows.Forms.Keys.F6 Then
            ' F6 reaches the edit handler only in mode 2.
            If m_mode <> 2 Then Exit Sub
            btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Windows.Forms.Keys.F9 Then
            ' F9 saves in every mode except mode 2.
            If m_mode = 2 Then Exit Sub
            btnSave_Click(Nothing, Nothing)
        Else
            ' Keys not handled above are passed to the shared shortcut handler.
            mod_Functions.ShowPrecaci(e)

        End If
    End Sub

End Class
