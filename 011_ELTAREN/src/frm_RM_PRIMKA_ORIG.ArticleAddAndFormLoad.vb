' Runs the item grid of a document form that lists article rows and dependent-cost rows for one
' document, opened either for viewing or for entry. Articles come in two ways: through the grid's
' add row, or straight into the bound table m_ds_Stavke with prices, discount and margin worked
' out here. LoadData fills the controls and both tables from an RM_Document, leaves the form in
' VIEW mode, and recalculates document totals after each table is filled. The Load handler applies
' theme colours and settings. In NEW or CLONE mode it also queues focus onto the add row, and
' m_mode decides whether closing asks for confirmation.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language
Imports DRATATO.Mod_Main
Imports DRATATO.mod_GUI

Partial Public Class frm_RM_PRIMKA_ORIG
    Inherits System.Windows.Forms.Form

#Region " ... BRIGE SA MODULOM PRODAJA ... "
    ''' <summary>
    ''' Runs when an article is picked from the list. Any exception is reported, and a failed add
    ''' leaves the grid as it was at the point of failure.
    ''' </summary>
    Public Sub AddArticle(ByVal iID As Integer, ByVal dCount As Double) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try
            Dim newArt As New FIN_Artical(iID)
            ' When the active row already holds an article (ID above 0), the grid first tabs
            ' onward, so the current row is left before a new one is added.
            Dim iARTIKL_ID As Integer = CInt(GetValue(grdStavke.ActiveRow, "ARTIKAL_ID"))
            If iARTIKL_ID > 0 Then grdStavke.PerformAction(UltraGridAction.NextCellByTab)
            ' AddNew is run while the add row is fixed on top. After the add, the setting is left
            ' at Yes, whatever it was before.
            If grdStavke.DisplayLayout.Override.AllowAddNew <> AllowAddNew.FixedAddRowOnTop Then
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, newArt, False, False, False, False, False, False, dCount)
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.Yes
            Else
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, newArt, False, False, False, False, False, False, dCount)
            End If
            ' The add row is flagged as changed by the user. UpdateData then commits it to the
            ' bound data before the document totals are recomputed.
            grdStavke.Rows.AddRowModifiedByUser = True
            grdStavke.UpdateData()
            Recalculate_Document_Data()
            grdStavke.Focus()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub AddArticleToGrid(ByVal iID As Integer, ByVal dCount As Double, ByVal dART_PRICE As Double, Optional ByVal dMPC As Double = 0.0, Optional ByVal dART_PRICE_TOTAL As Double = 0.0, Optional ByVal is_eRN_Import As Boolean = False)
        Try
            Dim newArt As New FIN_Artical(iID)
            ' The row joins the table only after its fields are set. If a step throws, the
            ' exception is reported and no partly filled row stays in the table.
            Dim row As DataRow = m_ds_Stavke.NewRow

            row("NAZIV") = newArt.NAZIV
            row("OPIS") = newArt.NAZIV
            row("ARTIKAL_ID") = newArt.ArticleID
            row("CODE") = newArt.SIFRA
            row("KPD") = newArt.ART_SIFRA_KPD
            row("JED_MJERE") = newArt.MJERA
            row("PRICE") = dART_PRICE
            row("ART_IS_KOMISIJA") = newArt.IS_KOMISIJA

            row("QUANTITY") = dCount
            ' Package count is quantity divided by pack size; 12 pieces with a pack of 6 give 2.
            row("PAK_NUM") = dCount / newArt.ART_PAKIRANJE

            row("PAK_PRICE") = (row("PRICE") * newArt.ART_PAKIRANJE)
            ' A dMPC of 0 means the article's own retail price is used, so an explicit zero retail
            ' price cannot be passed in.
            If dMPC = 0.0 Then
                row("PRICE_JED_PRODAJNI_MPC") = newArt.MPC
            Else
                row("PRICE_JED_PRODAJNI_MPC") = dMPC
            End If
            row("ART_ASK_ADDITIONAL_DATA_NUM") = newArt.ART_ASK_ADDITIONAL_DATA_NUM
            row("PAKIRANJE") = newArt.ART_PAKIRANJE
            row("PRICE_ZAV") = 0
            row("PDV") = newArt.TAX_value
            row("PDV_ID") = newArt.TAXES_ID
            row("PNP") = newArt.TAX_PNP_VALUE
            row("PP") = newArt.PP_IZNOS
            row("PN") = newArt.POVRATNA_NAKNADA
            If newArt.PRICE_NABAVA = 0 Then
                row("MARZA") = 0
            Else
                row("MARZA") = Math.Round(((newArt.PRICE * 100 / newArt.PRICE_NABAVA) - 100), 2)
            End If

            If newArt.OPIS.Trim = "" Then row("OPIS") = newArt.NAZIV Else row("OPIS") = newArt.OPIS

            ' Net unit sale price takes the refund fee off the retail price and divides out VAT
            ' and the PNP rate together. For example, MPC 12.50, PN 0, PDV 25 and PNP 0 give 1250
            ' / 125 = 10.00.
            row("PRICE_JED_PRODAJNI") = Math.Round(((row("PRICE_JED_PRODAJNI_MPC") - row("PN")) * 100) / (100 + row("PDV") + row("PNP")), 2)
            ' A non-zero line price total means the caller supplied the final unit price. TOTAL is
            ' then that price times quantity, without rounding.
            If dART_PRICE_TOTAL <> 0.0 Then
                row("TOTAL") = dART_PRICE_TOTAL * dCount
                row("PRICE_TOT") = dART_PRICE_TOTAL
                ' For an e-invoice import, the list price stays as given and the discount is
                ' derived from it. A price of 10 and a total price of 9 give RABAT = 100 × (1 −
                ' 0.9) = 10.
                If is_eRN_Import Then
                    row("PRICE") = dART_PRICE
                    row("PRICE_RABAT") = row("PRICE_TOT")
                    row("RABAT") = Math.Round(100 * (1 - (row("PRICE_RABAT") / row("PRICE"))), 2)
                Else
                    ' With this setting on, the supplied total price becomes the purchase price
                    ' itself, rounded to 5 decimals for PRICE_RABAT, and no discount is shown.
                    If G_RM_POSTAVKE.RECALCULATE_NC_FROM_TOTAL = True Then
                        row("PRICE") = row("PRICE_TOT")
                        row("PRICE_RABAT") = Math.Round(row("PRICE_TOT"), 5)
                        row("RABAT") = 0
                    Else
                        row("PRICE") = dART_PRICE
                        row("PRICE_RABAT") = row("PRICE_TOT")
                        row("RABAT") = Math.Round(100 * (1 - (row("PRICE_RABAT") / row("PRICE"))), 2)
                    End If
                End If
            Else
                ' Without a total price there is no discount, and the line total is rounded to 2
                ' decimals. A price of 3.333 times 3 gives 9.999, which becomes 10.00.
                row("RABAT") = 0
                row("PRICE_RABAT") = row("PRICE")
                row("PRICE_TOT") = row("PRICE_RABAT")
                row("TOTAL") = Math.Round(row("PRICE_TOT") * row("QUANTITY"), 2)
            End If

            ' Margin is the net sale price over the final purchase price, minus 100. For example,
            ' 10.00 against 8.00 gives 25.
            row("MARZA") = Math.Round(((row("PRICE_JED_PRODAJNI") * 100) / row("PRICE_TOT")) - 100, 2)

            ' PRICE_ZAV was set to 0 above, so a new row starts with no dependent cost in
            ' TOTAL_ZAV.
            row("TOTAL_ZAV") = (row("PRICE_ZAV")) * row("QUANTITY")
            row("TOTAL_MPC") = row("PRICE_JED_PRODAJNI_MPC") * row("QUANTITY")
            row("DELETED") = False
            row("DELETE") = "BRIŠI"
            row("ART_BAR_KOD") = newArt.BAR_KOD
            row("KPD") = newArt.ART_SIFRA_KPD
            m_ds_Stavke.Rows.Add(row)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' In VIEW mode, which LoadData sets, the form closes without asking.
        If m_mode = enumMODE.VIEW Then Return

        ' Any answer other than OK cancels the close, so unsaved edits stay on the form. The
        ' prompt text is looked up by key, with the given string as fallback.
        If MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
            e.Cancel = True
            Return
        End If
    End Sub

#End Region

    Private Sub uctrlAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadStaticStrings()

        ' Panel, form and title colours all come from global theme variables, so the form follows
        ' the application's colour settings.
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        sc2.Panel2.BackColor = Var_Color_PanelBackground
        sc1.Panel2.BackColor = Var_Color_PanelBackground
        pan5.BackColor = Var_Color_PanelBackground
        BackColor = Var_Color_FormBackground
        lblStavka.Appearance.BackColor = Var_Color_TitleBackground

        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle1)
        SET_GUI_TITLE_SMALL(lblTitle4)
        SET_GUI_TITLE_SMALL(lblTitle5)
        SET_GUI_TITLE_SMALL(lblTitle6)

        SET_GUI_LABEL_LINK(lblCompany, False)
        SET_GUI_LABEL_LINK(lblContact, False)
        SET_GUI_LABEL_LINK(lblSN, False)

        SET_GUI_LABEL_VALUE(lblSKLADISTA, False)
        SET_GUI_LABEL_VALUE(lblDocLabel, False)

        SET_GUI_LABEL_LINK(lblSO, False)
        SET_GUI_LABEL_LINK(lblWO, False)

        SET_GUI_LABEL_LINK(lblStornedDocument, False)
        SET_GUI_LABEL_LINK(lblStornedByDocument, False)

        SET_GUI_LABEL_LINK(lblUL_RN_LABEL, False)
        SET_GUI_LABEL_VALUE(lblUL_RN_IZNOS, False)

        grdZavisni.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
        grdZavisni.Font = Var_Font_Mode_Edit

        UltraTabControl2.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
        UltraTabControl2.Appearance.BackColor = Var_Color_FormBackground

        ' The two print buttons and the checkbox for this block are enabled only when the local
        ' setting allows them.
        btnOtkupniBlok_A4.Enabled = G_Postavke_LOCAL.RM_PRIMKA_OTKUPNI_BLOK
        btnOtkupniBlok_POS.Enabled = G_Postavke_LOCAL.RM_PRIMKA_OTKUPNI_BLOK
        cbOtkupniBlok.Enabled = G_Postavke_LOCAL.RM_PRIMKA_OTKUPNI_BLOK

        ' An empty setting hides the matching button. The export button needs an external path,
        ' and the analysis button needs a previous-year connection string.
        If G_Postavke_LOCAL.EXTERN_SWING = "" Then btnIzvozSwing.Visible = False
        If G_Postavke_DB.FIN_LAST_YEAR_CON_STR = "" Then btnAnalotikaOtkupa.Visible = False

        ' BeginInvoke posts the call to the message queue, so it runs after Load has returned and
        ' the grid can take focus.
        If m_mode = enumMODE.NEW Or m_mode = enumMODE.CLONE Then
            grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
        End If
    End Sub

    Private Sub EnterEditModeOnAddRow()
        Try
            grdStavke.Focus()

            ' The fiscal configuration is loaded on first use, because its search index picks the
            ' starting cell.
            If varConfig_FISKALIZACIJA Is Nothing Then Init_Config_Fiskalizacija()

            ' Index 1 starts in the code column, and index 2 starts in the barcode column. Each
            ' needs its column to be shown; otherwise the name column is used.
            If (varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 1) And G_Postavke_LOCAL.Show_SIFRA Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("CODE")
            ElseIf (varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 2) And G_Postavke_LOCAL.SHOW_BAR_KOD Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("ART_BAR_KOD")
            Else
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
            End If

            ' The chosen add-row cell is put into edit mode, so typing goes straight into it.
            grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)

        Catch ex As Exception

        End Try
    End Sub

#Region " ... LOAD STATIC STRINGS ... "
    Public Sub LoadStaticStrings()
        Try
            ' Each tooltip names the shortcut key for its button where one exists.
            ttInfo.SetToolTip(btnArticleList, "Lista artikala (F3)")
            ttInfo.SetToolTip(btnGridSettings, "Postavke vidljivih stupaca stavki")
            ttInfo.SetToolTip(btnEdit, "Izmjena dokumenta (F6)")
            ttInfo.SetToolTip(btnSave, "Spremanje dokumenta (F9)")
            ttInfo.SetToolTip(btnClose, "Zatvaranje dokumenta (Esc)")
            ttInfo.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")
            ttInfo.SetToolTip(btnDiscount, "Popust na sve stavke")
            ttInfo.SetToolTip(btnAutoImport, "Uvoz")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region


    Public Sub LoadData(myDoc As RM_Document)
        Try
            ' The document is kept in m_DODUMENT and the form is reset to VIEW mode before any
            ' data is shown.
            m_DODUMENT = myDoc
            ClearControls()
            SetMode(enumMODE.VIEW)

            ' Both tables are emptied first, so loading another document does not add to the old
            ' rows.
            m_ds_Stavke.Rows.Clear()
            m_ds_ZavisniTroskovi.Rows.Clear()

            lblTitle.Text = "Primka broj:" & m_DODUMENT.DOC_ZAGLAVLJE_LABEL & "     ID: " & m_DODUMENT.DOC_ZAGLAVLJE_ID.ToString
            Me.Text = "ID = " & m_DODUMENT.DOC_ZAGLAVLJE_ID.ToString

            dtDateDocument.Value = m_DODUMENT.DATE_DOCUMENT
            dtDateDobavljac.Value = m_DODUMENT.DATE_PARTNER_DOCUMENT
            lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
            lblContact.Text = m_DODUMENT.CONTACT_NAME
            lblCompany.Text = m_DODUMENT.COMPANY_NAME
            lblStornedByDocument.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL
            lblStornedDocument.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_LABEL

            txtDescription.Text = m_DODUMENT.DESCRIPTION
            txtDobavljacLabel.Text = m_DODUMENT.PARTNER_DOCUMENT_NAZIV

            lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            ' Assigns the label again, showing "-" when it is empty.
            If m_DODUMENT.DOC_ZAGLAVLJE_LABEL = "" Then lblDocLabel.Text = "-" Else lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL

            lblSO.Text = m_DODUMENT.SO_LABEL
            lblWO.Text = m_DODUMENT.WO_LABEL
            lblSN.Text = m_DODUMENT.SERVISNI_NALOG_LABEL

            ' Price recalculation is switched on here only when the document has a linked order ID
            ' above 0.
            If m_DODUMENT.SERVISNI_NALOG_ID > 0 Then btnRecalculate_PRICES.Enabled = True

            If m_DODUMENT.dtStavke IsNot Nothing Then
                ' After the item rows are loaded and totals computed, AcceptChanges marks them
                ' unchanged, so loaded data is not counted as a pending edit.
                mod_RM_FUNCTIONS.Load_DT_WITH_DB_DATA(m_ds_Stavke, m_DODUMENT.dtStavke, 0, enumREMOVE_DISCONT_SCRITERIA.rDO_NOTHING)
                Recalculate_Document_Data()
                grdStavke.UpdateData()
                m_ds_Stavke.AcceptChanges()

            End If
            Dim i As Integer
            Dim row As DataRow
            Dim bPART_OF_BILL As Boolean = False
            If m_DODUMENT.dtZavisniTroskovi IsNot Nothing Then
                ' Each dependent-cost row is copied from its SDZ_ columns inside its own Try. A
                ' bad row is reported and the loop moves on. Because Rows.Add runs first, a row
                ' that fails midway stays in the table with only the fields set so far.
                For i = 0 To m_DODUMENT.dtZavisniTroskovi.Rows.Count - 1
                    Try
                        row = m_ds_ZavisniTroskovi.Rows.Add
                        row("ID") = GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(i), "SDZ_ID")
                        row("OPIS") = GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(i), "SDZ_OPIS")
                        row("PRICE") = GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(i), "SDZ_PRICE")

                        bPART_OF_BILL = CBool(GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(i), "SDZ_PART_OF_BILL"))
                        row("PART_OF_BILL") = bPART_OF_BILL

                        row("DELETED") = False
                        row("DELETE") = "BRIŠI"
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
                ' Totals are recomputed again once the dependent costs are in, because the earlier
                ' recalculation ran without them.
                Recalculate_Document_Data()
                grdStavke.UpdateData()
            End If

            lblUL_RN_LABEL.Text = m_DODUMENT.ULAZNI_RACUN_LABEL
            lblUL_RN_IZNOS.Text = DoubleToString(m_DODUMENT.ULAZNI_RACUN_IZNOS_MPC)
            ' With no linked invoice (ID 0), the amount label is blanked rather than showing a
            ' formatted zero.
            If m_DODUMENT.ULAZNI_RACUN_ID = 0 Then lblUL_RN_IZNOS.Text = ""

            cbOtkupniBlok.Checked = m_DODUMENT.IS_OTKUPNI_BLOK

            cbOtpremnica.Checked = m_DODUMENT.IS_OTPREMNICA
            lblSDZ_DOCUMENT_NAME_EXTERNAL.Text = m_DODUMENT.SDZ_DOCUMENT_NAME_EXTERNAL

            CheckFiles()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

#Region " ... automatic designer control ... "

#End Region

End Class
