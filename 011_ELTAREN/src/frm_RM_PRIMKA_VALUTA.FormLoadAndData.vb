' Builds and loads the line-item rows of this currency document form. AddArticleToGrid turns one
' article, quantity and price into a row of m_ds_Stavke, deriving package figures, net selling
' price, margin and totals. LoadData shows a saved document in mode 2, copying its header into the
' controls and its item and dependent-cost rows into m_ds_Stavke and m_ds_ZavisniTroskovi before
' recalculating. LoadOdjavaKomisije starts a mode 3 document from another document, copying its
' header and its items with quantities negated. m_mode is shared state: on load, modes 1 and 3
' open the currency list and put the grid in edit mode, and mode 2 closes without a prompt.
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Language
Imports ELTAREN.mod_RM_FUNCTIONS
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_RM_PRIMKA_VALUTA
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Passing dMPC as 0 means "use the article's own retail price", so an explicit retail price of
    ''' zero cannot be given here. Discount and dependent cost start at zero, so the unit cost of
    ''' the new row is the given price.
    ''' </summary>
    Public Sub AddArticleToGrid(iID As Integer, dCount As Double, dART_PRICE As Double, Optional dMPC As Double = 0)
        Try

            Dim oArtikal As New FIN_Artical(iID)

            ' The row joins the table only after its fields are filled. A failure part-way is
            ' reported below and the row is left out of the grid.
            Dim oDataRow As DataRow = m_ds_Stavke.NewRow()

            oDataRow("NAZIV") = oArtikal.NAZIV
            oDataRow("OPIS") = oArtikal.NAZIV
            oDataRow("ARTIKAL_ID") = oArtikal.ArticleID
            oDataRow("CODE") = oArtikal.SIFRA
            oDataRow("JED_MJERE") = oArtikal.MJERA
            oDataRow("PRICE") = dART_PRICE
            oDataRow("ART_IS_KOMISIJA") = oArtikal.IS_KOMISIJA

            oDataRow("QUANTITY") = dCount
            ' Package count is quantity over the article's package size, e.g. 24 units with
            ' packaging 6 gives 4 packages.
            oDataRow("PAK_NUM") = dCount / oArtikal.ART_PAKIRANJE

            ' Package price is unit price times package size, e.g. 2.50 with packaging 6 gives
            ' 15.00.
            oDataRow("PAK_PRICE") = oDataRow("PRICE") * oArtikal.ART_PAKIRANJE

            ' Zero selects the article's stored retail price; any other value overrides it.
            If dMPC = 0 Then
                oDataRow("PRICE_JED_PRODAJNI_MPC") = oArtikal.MPC
            Else
                oDataRow("PRICE_JED_PRODAJNI_MPC") = dMPC
            End If

            oDataRow("PAKIRANJE") = oArtikal.ART_PAKIRANJE
            oDataRow("PRICE_RABAT") = oDataRow("PRICE")


            oDataRow("PRICE_ZAV") = 0
            oDataRow("RABAT") = 0
            oDataRow("PDV") = oArtikal.TAX_value
            oDataRow("PDV_ID") = oArtikal.TAXES_ID
            oDataRow("PNP") = oArtikal.TAX_PNP_VALUE

            oDataRow("PP") = oArtikal.PP_IZNOS
            oDataRow("PN") = oArtikal.POVRATNA_NAKNADA
            If oArtikal.PRICE_NABAVA = 0 Then
                oDataRow("MARZA") = 0
            Else
                ' Markup in percent of the purchase price, e.g. PRICE 12 and PRICE_NABAVA 10 gives
                ' 20. The zero check avoids dividing by a zero purchase price.
                oDataRow("MARZA") = Math.Round((oArtikal.PRICE * 100 / oArtikal.PRICE_NABAVA) - 100, 2)
            End If

            ' A blank or whitespace-only description falls back to the article name.
            If oArtikal.OPIS.Trim = "" Then
                oDataRow("OPIS") = oArtikal.NAZIV
            Else
                oDataRow("OPIS") = oArtikal.OPIS
            End If

            ' Net selling price from retail price: (MPC - PN) * 100 / (100 + PDV + PNP). E.g. MPC
            ' 12.50, PN 0, PDV 25, PNP 0 gives 10.00. PNP is the article's excise rate, set
            ' with PDV above.
            oDataRow("PRICE_JED_PRODAJNI") = Math.Round(((oDataRow("PRICE_JED_PRODAJNI_MPC") - oDataRow("PN")) * 100) / (100 + oDataRow("PDV") + oDataRow("PNP")), 2)
            ' With RABAT and PRICE_ZAV both zero, the total unit cost is just the given price
            ' rounded to two decimals.
            oDataRow("PRICE_TOT") = Math.Round(oDataRow("PRICE_RABAT"), 2)
            ' Margin is recomputed from the row itself, replacing the value set from the article's
            ' prices: net selling 10.00 over cost 8.00 gives 25.
            oDataRow("MARZA") = Math.Round(((oDataRow("PRICE_JED_PRODAJNI") * 100) / oDataRow("PRICE_TOT")) - 100, 2)




            ' PRICE_ZAV was set to 0 above, so a newly added row always starts with a
            ' dependent-cost total of 0.
            oDataRow("TOTAL_ZAV") = oDataRow("PRICE_ZAV") * oDataRow("QUANTITY")
            oDataRow("TOTAL_MPC") = oDataRow("PRICE_JED_PRODAJNI_MPC") * oDataRow("QUANTITY")

            ' Line total uses the rounded unit cost, e.g. 8.00 × 5 = 40.00.
            oDataRow("TOTAL") = oDataRow("PRICE_TOT") * oDataRow("QUANTITY")
            oDataRow("DELETED") = False
            oDataRow("DELETE") = "BRIŠI"
            m_ds_Stavke.Rows.Add(oDataRow)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Mode 2 closes at once. Any other mode asks for confirmation first.
    ''' </summary>
    Private Sub MyFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If m_mode = 2 Then Exit Sub


        ' OK lets the close go ahead. Cancel sets e.Cancel so the form stays open.
        If MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
        Else
            e.Cancel = True
        End If

    End Sub


    Private Sub uctrlAccount_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LoadStaticStrings()

        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground
        pan5.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        lblStavka.Appearance.BackColor = Var_Color_TitleBackground

        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle1)
        SET_GUI_TITLE_SMALL(lblTitle4)
        SET_GUI_TITLE_SMALL(lblTitle5)
        SET_GUI_TITLE_SMALL(lblTitle6)


        SET_GUI_LABEL_LINK(lblCompany, False)
        SET_GUI_LABEL_LINK(lblContact, False)
        SET_GUI_LABEL_LINK(lblUserCreated, False)
        SET_GUI_LABEL_VALUE(lblDateCreated, False)
        SET_GUI_LABEL_VALUE(lblSKLADISTA, False)
        SET_GUI_LABEL_VALUE(lblDocLabel, False)
        SET_GUI_LABEL_VALUE(lblValuta, False)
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

        ' The currency list handler is called with Nothing for sender and args, so it must not
        ' depend on them.
        If m_mode = 1 Or m_mode = 3 Then
            btnListValute_Click(Nothing, Nothing)

            ' BeginInvoke posts the call to the message queue, so it runs after Load returns and
            ' the grid can take focus and enter edit mode.
            Me.grdStavke.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf EnterEditModeOnAddRow))
        End If


    End Sub

    ''' <summary>
    ''' Picks the first cell of the grid's add row from the article search setting. Index 1 goes to
    ''' CODE when codes are shown, index 2 goes to the bar code when bar codes are shown, and
    ''' anything else goes to NAZIV.
    ''' </summary>
    Private Sub EnterEditModeOnAddRow()

        Try
            Me.grdStavke.Focus()

            ' The fiscal configuration is created on first use so its search index can be read.
            If varConfig_FISKALIZACIJA Is Nothing Then Init_Config_Fiskalizacija()

            If varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 1 And G_Postavke_LOCAL.Show_SIFRA Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("CODE")
            ElseIf varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 2 And G_Postavke_LOCAL.SHOW_BAR_KOD Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("ART_BAR_KOD")
            Else
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
            End If

            ' The cell is activated before edit mode is requested, because edit mode applies to
            ' the active cell.
            grdStavke.PerformAction(UltraGridAction.ActivateCell, False, False)

            grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
        Catch ex As Exception

        End Try

    End Sub


    Public Sub LoadStaticStrings()
        Try
            ttInfo.SetToolTip(btnArticleList, "Lista artikala (F3)")
            ttInfo.SetToolTip(btnGridSettings, "Postavke vidljivih stupaca stavki")


            ttInfo.SetToolTip(btnEdit, "Izmjena dokumenta (F6)")
            ttInfo.SetToolTip(btnSave, "Spremanje dokumenta (F9)")
            ttInfo.SetToolTip(btnClose, "Zatvaranje dokumenta (Esc)")
            ttInfo.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")

            ttInfo.SetToolTip(btnDiscount, "Popust na sve stavke")

            ttInfo.SetToolTip(btnAutoImport, "Uvoz artikala iz telravo datoteke (externa primka ili izdatnica)")

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces m_DODUMENT with the given document, clears the controls and both tables, and
    ''' switches to mode 2 before filling anything. Loaded rows therefore never mix with earlier
    ''' content.
    ''' </summary>
    Public Sub LoadData(myDoc As RM_Document)
        Try
            m_DODUMENT = myDoc
            ClearControls()

            SetMode(2)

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
            ' An empty document label is shown as "-".
            If m_DODUMENT.DOC_ZAGLAVLJE_LABEL = "" Then
                lblDocLabel.Text = "-"
            Else
                lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            End If

            lblSO.Text = m_DODUMENT.SO_LABEL
            lblWO.Text = m_DODUMENT.WO_LABEL

            lblUserCreated.Text = m_DODUMENT.USER_CREATED
            lblDateCreated.Text = DateToString(m_DODUMENT.DATE_CREATED, False)

            neTecaj.Value = m_DODUMENT.VALUTA_TECAJ
            lblValuta.Text = m_DODUMENT.VALUTA_NAZIV

            If m_DODUMENT.dtStavke IsNot Nothing Then

                ' The document's exchange rate is passed along with its item rows when filling
                ' m_ds_Stavke.
                Load_DT_WITH_DB_DATA(m_ds_Stavke, m_DODUMENT.dtStavke, m_DODUMENT.VALUTA_TECAJ, 1)

                Recalculate_Document_Data()
                grdStavke.UpdateData()
                ' AcceptChanges marks the loaded rows as unchanged, so later row states reflect
                ' only edits made after loading.
                m_ds_Stavke.AcceptChanges()
            End If

            If m_DODUMENT.dtZavisniTroskovi IsNot Nothing Then
                ' Each cost row is added to the table before its fields are set, so a failure
                ' part-way leaves a partly filled row. The error is reported and the loop moves on
                ' to the next row.
                For i As Integer = 0 To m_DODUMENT.dtZavisniTroskovi.Rows.Count - 1
                    Try


                        Dim DataRowStavka As DataRow
                        DataRowStavka = m_ds_ZavisniTroskovi.Rows.Add

                        DataRowStavka("ID") = GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(i), "SDZ_ID")
                        DataRowStavka("OPIS") = GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(i), "SDZ_OPIS")
                        DataRowStavka("PRICE") = GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(i), "SDZ_PRICE")
                        ' The stored flag is converted to Boolean here, so a value that cannot
                        ' convert raises an error for this row only.
                        Dim ART_PART_OF_BILL As Boolean = GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(i), "SDZ_PART_OF_BILL")
                        DataRowStavka("PART_OF_BILL") = ART_PART_OF_BILL


                        DataRowStavka("DELETED") = False
                        DataRowStavka("DELETE") = "BRIŠI"
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                Next

                ' Recalculation runs again after the dependent costs are in, since they feed the
                ' document totals.
                Recalculate_Document_Data()
                grdStavke.UpdateData()

            End If

            lblUL_RN_LABEL.Text = m_DODUMENT.ULAZNI_RACUN_LABEL

            ' The incoming invoice amount is written only when non-zero; otherwise the label is
            ' left as it is.
            If Not m_DODUMENT.ULAZNI_RACUN_IZNOS_MPC = 0 Then
                lblUL_RN_IZNOS.Text = DoubleToString(m_DODUMENT.ULAZNI_RACUN_IZNOS_MPC)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the existing m_DODUMENT and copies only the company, contact and warehouse IDs into
    ''' it, so m_DODUMENT must already exist. The new document is linked back to oDoc through
    ''' DOC_ZAGLAVLJE_STORNED_ID.
    ''' </summary>
    Public Sub LoadOdjavaKomisije(oDoc As RM_Document)
        Try
            ClearControls()

            SetMode(3)

            m_ds_Stavke.Rows.Clear()
            m_ds_ZavisniTroskovi.Rows.Clear()


            dtDateDocument.Value = oDoc.DATE_DOCUMENT

            dtDateDobavljac.Value = oDoc.DATE_PARTNER_DOCUMENT
            txtDobavljacLabel.Text = oDoc.DOC_ZAGLAVLJE_LABEL

            ' The partner date finally shown is oDoc's document date, not its partner date.
            dtDateDobavljac.Value = oDoc.DATE_DOCUMENT
            lblSKLADISTA.Text = oDoc.SKLADISTE_NAME
            lblContact.Text = oDoc.CONTACT_NAME
            lblCompany.Text = oDoc.COMPANY_NAME

            m_DODUMENT.COMPANY_ID = oDoc.COMPANY_ID
            m_DODUMENT.CONTACT_ID = oDoc.CONTACT_ID
            m_DODUMENT.SKLADISTE_ID = oDoc.SKLADISTE_ID


            txtDescription.Text = oDoc.DESCRIPTION

            txtDobavljacLabel.Text = oDoc.DOC_ZAGLAVLJE_LABEL
            If oDoc.DOC_ZAGLAVLJE_LABEL = "" Then
                lblDocLabel.Text = "-"
            Else
                lblDocLabel.Text = oDoc.DOC_ZAGLAVLJE_LABEL
            End If

            lblSO.Text = oDoc.SO_LABEL
            lblWO.Text = oDoc.WO_LABEL
            lblStornedDocument.Text = oDoc.DOC_ZAGLAVLJE_LABEL


            ' Links the new document to the source, whose label is shown above as the storned
            ' document.
            m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID = oDoc.DOC_ZAGLAVLJE_ID


            For i As Integer = 0 To oDoc.dtStavke.Rows.Count - 1
                Try

                    Dim art_id As Integer = oDoc.dtStavke.Rows(i)("SDS_ART_ID")


                    Dim oArticle As New FIN_Artical(art_id)


                    Dim DataRowStavka As DataRow
                    DataRowStavka = m_ds_Stavke.Rows.Add

                    DataRowStavka("NAZIV") = oDoc.dtStavke.Rows(i)("ART_NAZIV")
                    DataRowStavka("OPIS") = oDoc.dtStavke.Rows(i)("SDS_STAVKA_OPIS")
                    DataRowStavka("ARTIKAL_ID") = oDoc.dtStavke.Rows(i)("SDS_ART_ID")
                    DataRowStavka("CODE") = oDoc.dtStavke.Rows(i)("ART_SIFRA")
                    ' Quantities, TOTAL and TOTAL_ZAV are negated, e.g. SDS_COUNT 3 with PRICE_TOT
                    ' 5.00 gives QUANTITY -3 and TOTAL -15.00.
                    DataRowStavka("QUANTITY") = -oDoc.dtStavke.Rows(i)("SDS_COUNT")
                    DataRowStavka("RABAT") = oDoc.dtStavke.Rows(i)("SDS_DISCOUNT")
                    DataRowStavka("JED_MJERE") = oDoc.dtStavke.Rows(i)("SDS_MJERA")
                    DataRowStavka("PRICE") = GetValue(oDoc.dtStavke.Rows(i), "SDS_PRICE_JED")
                    ' Discounted price is the price less RABAT percent, e.g. 10.00 with 20 gives
                    ' 8.00.
                    DataRowStavka("PRICE_RABAT") = DataRowStavka("PRICE") - ((DataRowStavka("PRICE") * DataRowStavka("RABAT")) / 100)
                    DataRowStavka("PRICE_ZAV") = GetValue(oDoc.dtStavke.Rows(i), "SDS_PRICE_JED_ZAVISNI")


                    DataRowStavka("PRICE_TOT") = GetValue(oDoc.dtStavke.Rows(i), "SDS_PRICE_JED_TOTAL")

                    DataRowStavka("TOTAL") = -DataRowStavka("PRICE_TOT") * GetValue(oDoc.dtStavke.Rows(i), "SDS_COUNT")

                    DataRowStavka("TOTAL_ZAV") = -DataRowStavka("PRICE_ZAV") * GetValue(oDoc.dtStavke.Rows(i), "SDS_COUNT")

                    ' Selling prices, tax and packaging come from the article as it is now, not
                    ' from the source row.
                    DataRowStavka("PRICE_JED_PRODAJNI") = oArticle.PRICE
                    DataRowStavka("PRICE_JED_PRODAJNI_MPC") = oArticle.MPC
                    DataRowStavka("ART_IS_KOMISIJA") = oArticle.IS_KOMISIJA

                    DataRowStavka("PN") = oArticle.POVRATNA_NAKNADA

                    DataRowStavka("PAKIRANJE") = oArticle.ART_PAKIRANJE

                    DataRowStavka("PDV") = oArticle.TAX_value
                    DataRowStavka("PDV_ID") = oArticle.TAXES_ID
                    DataRowStavka("PAKIRANJE") = oArticle.ART_PAKIRANJE
                    DataRowStavka("PAK_PRICE") = DataRowStavka("PAKIRANJE") * DataRowStavka("PRICE")
                    DataRowStavka("PAK_NUM") = DataRowStavka("QUANTITY") / DataRowStavka("PAKIRANJE")

                    ' Unlike AddArticleToGrid, this margin is not rounded.
                    DataRowStavka("MARZA") = (DataRowStavka("PRICE_JED_PRODAJNI") / DataRowStavka("PRICE_TOT") * 100) - 100


                    DataRowStavka("TOTAL_MPC") = DataRowStavka("PRICE_JED_PRODAJNI_MPC") * DataRowStavka("QUANTITY")

                    ' With negative quantities, a positive margin gives a negative amount, e.g.
                    ' (10 - 8) × -3 = -6.
                    DataRowStavka("MARZA_IZNOS") = (DataRowStavka("PRICE_JED_PRODAJNI") - DataRowStavka("PRICE_TOT")) * DataRowStavka("QUANTITY")

                    DataRowStavka("DELETED") = False
                    DataRowStavka("DELETE") = "BRIŠI"
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            grdStavke.UpdateData()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
