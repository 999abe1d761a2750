' Runs the seller-order entry form: it loads an existing order or a new one built from an offer
' into the header controls and the item table m_dtDataSource, themes the form on load and handles
' articles picked in the article-list window. LoadData and LoadOffer both clear the controls and
' m_dtDataSource, call SetMode, fill the rows, and then call Recalculate and grdStavke.UpdateData.
' AddArticleToGrid appends rows through SetRow and reads m_SellerOrder for its currency. m_mode
' controls two things: in modes 1 and 3 the form puts focus in the grid's add row on load, and in
' mode 2 it closes without asking.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.mod_Language
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI

Partial Public Class frm_FIN_SellerOrder
    Inherits System.Windows.Forms.Form

#Region "Events"
    ''' <summary>
    ''' AddArticleToGrid handles this field's ArticleChosed event, so articles picked in the list
    ''' window arrive here only while the field holds that window.
    ''' </summary>
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList
    ''' <summary>
    ''' Loads the article by ID and applies any positive price overrides. It then appends a new grid
    ''' row and recalculates; any exception is swallowed, so a failed add leaves no message.
    ''' </summary>
    Sub AddArticleToGrid(ByVal iID As Integer, ByVal dCount As Double, Optional ByVal dDiscount As Double = 0, Optional ByVal dVPC As Double = 0, Optional ByVal dVPC_VALUTA As Double = 0, Optional ByVal sOpis As String = "") Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try
            ' Ends any cell edit in progress before a row is added, so the pending edit is
            ' committed first.
            grdStavke.PerformAction(UltraGridAction.ExitEditMode)

            Dim oArt As FIN_Artical = New FIN_Artical(iID)

            ' Zero, the default, keeps the article's own price. For example, dVPC 100 with 25%
            ' tax, 3% PNP and 0.5 POVRATNA_NAKNADA gives MPC = round(100 × 1.28 + 0.5, 2) = 128.5.
            If dVPC > 0 Then
                oArt.PRICE = dVPC
                oArt.MPC = RoundDecimal(dVPC * (1 + oArt.TAX_value / 100 + oArt.TAX_PNP_VALUE / 100) + oArt.POVRATNA_NAKNADA, 2)
            End If

            If dVPC_VALUTA > 0 Then
                oArt.ART_VAL_IZNOS = dVPC_VALUTA
                ' Takes the currency from m_SellerOrder, so an order must already be loaded before
                ' a currency price is passed in.
                oArt.ART_VAL_ID = m_SellerOrder.VALUTA_ID
            End If

            ' Adds a row to band 0 and lets SetRow fill it with the article, quantity, description
            ' and discount.
            SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, oArt, dCount, False, False, False, False, sOpis, dDiscount)
            grdStavke.Rows.AddRowModifiedByUser = True
            ' Recalculates after the row exists so the totals include it.
            Recalculate()

            grdStavke.Focus()
            ' Commits the grid's pending changes to its data source.
            grdStavke.UpdateData()
        Catch ex As Exception

        End Try
    End Sub
        ''' <summary>
        ''' In mode 2 the form closes with no prompt. Otherwise Cancel sets e.Cancel and keeps the
        ''' form open, while OK falls through the empty branch and lets it close.
        ''' </summary>
        Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

            If m_mode = 2 Then Exit Sub

            ' The prompt text comes from SetControlStatic under a language key, with the Croatian
            ' text as the default.
            If MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            Else
                e.Cancel = True
            End If
        End Sub

    ''' <summary>
    ''' Applies colours and label styles and hides buttons for unlicensed modules. m_FORM_LOADED is
    ''' set only if none of these steps throws.
    ''' </summary>
    Private Sub uctrlAccount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadStaticStrings()

            ' set same backColor for all panels
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            pan3.BackColor = Var_Color_PanelBackground
            pan4.BackColor = Var_Color_PanelBackground
            pan5.BackColor = Var_Color_PanelBackground
            pan6.BackColor = Var_Color_PanelBackground

            UltraTabControl2.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
            UltraTabControl2.Appearance.BackColor = Var_Color_FormBackground
            Me.BackColor = Var_Color_FormBackground

            cb_StavkeShow.BackColor = Var_Color_TitleBackground
            cb_StavkeShow.ForeColor = Var_Color_FontColor

            lbl_DOC_MV_Type.BackColor = Var_Color_TitleBackground

            SET_GUI_TITLE_MAIN(lblTitle)
            SET_GUI_TITLE_SMALL(lblTitle1)
            SET_GUI_TITLE_SMALL(lblTitle2)
            SET_GUI_LABEL_LINK(lblCompany, False)
            SET_GUI_LABEL_LINK(lblContact, False)
            SET_GUI_LABEL_LINK(lblRecept, False)
            SET_GUI_LABEL_LINK(lblPonuda, False)
            SET_GUI_LABEL_LINK(lblWO, False)
            SET_GUI_LABEL_VALUE(lblSO_LABELA, False)
            SET_GUI_LABEL_VALUE(lblStatus, False)
            SET_GUI_LABEL_LINK(lblUserResponsable, False)
            SET_GUI_LABEL_VALUE(lblIS_VALUTA, False)
            SET_GUI_LABEL_VALUE(lblValuta, False)
            SET_GUI_LABEL_VALUE(lblSNV_PROF_CENT, False)

            ' BeginInvoke runs EnterEditModeOnAddRow after the Load handler returns, when the grid
            ' can take focus. Mode 3 is the one LoadOffer sets.
            If m_mode = 1 Or m_mode = 3 Then
                grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
            End If

            ' Warehouse-document buttons are shown only when that module is registered in the
            ' licence.
            If G_LicenceStruct.IS_Robno_Registered = False Then
                btnSkladisniDokumenti.Visible = False
                btnArtInOut.Visible = False
                btnDostavljenoFacturirano.Visible = False
                btnFakDostRobe.Visible = False
            End If

            If G_LicenceStruct.IS_Proizvodnja_Registered = False Then
                btnWO.Visible = False
            End If

            If G_LicenceStruct.IS_Servis_Registered = False Then
                btnListRN.Visible = False
            End If

            ' An exception above skips this line, so m_FORM_LOADED stays at its earlier value.
            m_FORM_LOADED = True

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Puts the cursor in a cell of the grid's template add row, chosen from the configured
    ''' article-search index, and starts editing it.
    ''' </summary>
    Private Sub EnterEditModeOnAddRow()
        Try
            grdStavke.Focus()
            ' Initialises the fiscal config on first use, since its search index is read just
            ' below.
            If varConfig_FISKALIZACIJA Is Nothing Then
                Init_Config_Fiskalizacija()
            End If

            ' The ART_BAR_KOD column may not be in the layout, so the code checks for it before
            ' indexing the cell by that name.
            Dim bShowArticleBarKod As Boolean = grdStavke.Rows.TemplateAddRow.Cells.Exists("ART_BAR_KOD")
            ' Index 1 with Show_SIFRA starts in CODE, and index 2 with the bar code shown and the
            ' column present starts in ART_BAR_KOD. Anything else starts in NAZIV; for example,
            ' index 2 without the column falls back to NAZIV.
            If varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 1 And G_Postavke_LOCAL.Show_SIFRA = True Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("CODE")
            ElseIf varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 2 And G_Postavke_LOCAL.SHOW_BAR_KOD = True And bShowArticleBarKod = True Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("ART_BAR_KOD")
            Else
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
            End If

            grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the toolbar tooltips, whose texts include the keyboard shortcuts.
    ''' </summary>
    Sub LoadStaticStrings()
        Try
            ttInfo.SetToolTip(btnArticleList, "Lista artikala  (F3)")
            ttInfo.SetToolTip(btnGridSettings, "Postavke vidljivih stupaca stavki")

            ttInfo.SetToolTip(btnEdit, "Izmjena naloga (F6)")
            ttInfo.SetToolTip(btnSave, "Spremanje naloga (F9)")
            ttInfo.SetToolTip(btnClose, "Zatvaranje naloga (Esc)")
            ttInfo.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows an existing order. The steps run in order: clear the controls, set mode 2, empty the
    ''' grid source, then take the order as m_SellerOrder before CheckFiles and the field fills read
    ''' it.
    ''' </summary>
    Public Sub LoadData(ByVal myOffer As FIN_SellerOrder)
        Try
            ClearControls()

            SetMode(2, Nothing)

            m_dtDataSource.Rows.Clear()
            m_SellerOrder = myOffer

            CheckFiles()

            Me.Text = "ID: " & m_SellerOrder.ID.ToString
            lblTitle.Text = "Nalog: " & m_SellerOrder.SO_LABELA
            lblSO_LABELA.Text = m_SellerOrder.SO_LABELA
            txtNaziv.Text = m_SellerOrder.NAME
            txtPartnerNarudzbaBroj.Text = m_SellerOrder.SO_PARTNER_NARUDZBA_BR
            lblUserResponsable.Text = m_SellerOrder.USER_RESPONSABLE

            dtOrderDate.Value = m_SellerOrder.DATE_DOCUMENT
            dtDatePlanedEnd.Value = m_SellerOrder.DATE_PLANED_FINISH
            ' DATE_FINISHED goes through CheckDate before it is put in the picker, unlike the
            ' other two dates.
            dtDateFinished.Value = CheckDate(m_SellerOrder.DATE_FINISHED)

            lblCompany.Text = m_SellerOrder.COMPANY_NAME
            lblContact.Text = m_SellerOrder.CONTACT_NAME
            txtDescription.Text = m_SellerOrder.DESCRIPTION
            txtMail.Text = m_SellerOrder.SEND_MAIL_ADDRESS

            neVALUTA_TECAJ.Value = m_SellerOrder.VALUTA_TECAJ
            lblValuta.Text = m_SellerOrder.VALUTA_NAZIV
            cbIS_VALUTA.Checked = m_SellerOrder.IS_VALUTA
            ' Shows the currency flag as DA or NE.
            If m_SellerOrder.IS_VALUTA = True Then
                lblIS_VALUTA.Text = "DA"
            Else
                lblIS_VALUTA.Text = "NE"
            End If

            nePRINT_NUM.Value = m_SellerOrder.NUM_PRINT
            lblStatus.Text = m_SellerOrder.STATUS
            lblSNV_PROF_CENT.Text = m_SellerOrder.PROFITNI_CENTAR_NAZIV
            lblPonuda.Text = m_SellerOrder.OFFER_LABEL
            lblWO.Text = m_SellerOrder.WO_LABEL
            lblRecept.Text = m_SellerOrder.RECEPT_LABEL

            cmbPoslProc.Value = m_SellerOrder.SO_FISK2_PROCES

            Dim i As Integer
            ' With no article table, the items, Recalculate, the grid appearance and the document
            ' counts on the buttons are all skipped.
            If Not m_SellerOrder.dtArticals Is Nothing Then
                For i = 0 To m_SellerOrder.dtArticals.Rows.Count - 1
                    ' Each row has its own try block: a failing row shows its message and the loop
                    ' continues, but the row already added by Rows.Add stays in the table.
                    Try

                        Dim drNew As DataRow
                        drNew = m_dtDataSource.Rows.Add()

                        Dim bIsPPMarza As Boolean

                        ' Stores the order item's SOA_ID, while LoadOffer stores 0 here.
                        drNew("ID") = m_SellerOrder.dtArticals.Rows(i)("SOA_ID")
                        drNew("NAZIV") = m_SellerOrder.dtArticals.Rows(i)("ART_NAZIV")
                        drNew("OPIS") = m_SellerOrder.dtArticals.Rows(i)("SOA_ART_OPIS")

                        drNew("ARTIKAL_ID") = m_SellerOrder.dtArticals.Rows(i)("SOA_ART_ID")
                        drNew("CODE") = m_SellerOrder.dtArticals.Rows(i)("ART_SIFRA")
                        drNew("ART_BAR_KOD") = GetValue(m_SellerOrder.dtArticals.Rows(i), "ART_BAR_KOD")

                        drNew("QUANTITY") = m_SellerOrder.dtArticals.Rows(i)("SOA_COUNT")
                        drNew("RABAT") = m_SellerOrder.dtArticals.Rows(i)("SOA_DISCOUNT")
                        drNew("JED_MJERE") = m_SellerOrder.dtArticals.Rows(i)("SOA_MJERA")

                        drNew("PRICE") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_PRICE")
                        drNew("MPC") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_MPC")
                        drNew("MPC_RABAT") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_MPC_RABAT")
                        drNew("ART_PN") = GetValue(m_SellerOrder.dtArticals.Rows(i), "ART_POVRATNA_NAKNADA")

                        ' m_IS_PP_MARZA is set True if any row has the margin tax; this method
                        ' never sets it back to False. Those rows also keep their purchase price
                        ' in PP_MARZA_NABAVNA_CIJENA.
                        bIsPPMarza = GetValue(m_SellerOrder.dtArticals.Rows(i), "TAX_IS_PP_MARZA")
                        If bIsPPMarza = True Then
                            drNew("HAVE_PP_MARZA") = True
                            m_IS_PP_MARZA = True
                            drNew("PP_MARZA_NABAVNA_CIJENA") = GetValue(m_SellerOrder.dtArticals.Rows(i), "ART_PRICE_NABAVA")
                        Else
                            drNew("HAVE_PP_MARZA") = False
                            drNew("PP_MARZA_NABAVNA_CIJENA") = 0
                        End If

                        drNew("VPC_VALUTA") = m_SellerOrder.dtArticals.Rows(i)("SOA_VPC_VALUTA")
                        drNew("VPC_VALUTA_STAVKA_TOTAL") = m_SellerOrder.dtArticals.Rows(i)("VPC_VALUTA_TOTAL_STAVKA")

                        ' Takes the discount percent off the unit price. For example, price 50
                        ' with 10% discount gives 45, and a count of 3 gives TOTAL = round(135, 2)
                        ' = 135.
                        drNew("PRICE_RABAT") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_PRICE") - _
                                               (GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_PRICE") * GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_DISCOUNT") / 100)
                        drNew("TOTAL") = RoundDecimal(drNew("PRICE_RABAT") * GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_COUNT"), 2)

                        ' The retail total uses the stored discounted MPC times the quantity and
                        ' is rounded to 2 decimals in a second step.
                        drNew("TOTAL_MPC") = drNew("MPC_RABAT") * drNew("QUANTITY")
                        drNew("TOTAL_MPC") = RoundDecimal(drNew("TOTAL_MPC"), 2)

                        drNew("PDV") = GetValue(m_SellerOrder.dtArticals.Rows(i), "TAX_VALUE")
                        drNew("PNP") = GetValue(m_SellerOrder.dtArticals.Rows(i), "TAX_PNP_VALUE")

                        drNew("PDV_ID") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_TAX_ID")
                        drNew("DESCRIPTION_ADDITIONAL") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_ART_OPIS2")
                        
                        drNew("DELETED") = False
                        ' DELETED starts False; DELETE holds the delete-button text shown in the
                        ' row.
                        drNew("DELETE") = "BRIŠI"
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                Next

                ' Ticks cb_StavkeShow when the order has any items.
                If m_SellerOrder.dtArticals.Rows.Count > 0 Then
                    cb_StavkeShow.Checked = True
                End If

                ' An order with a recipe opens on the OSTALO tab. A non-empty description also
                ' turns the NAPOMENA tab title yellow.
                If m_SellerOrder.RECEPT_ID > 0 Then
                    UltraTabControl2.Tabs("OSTALO").Selected = True
                    If m_SellerOrder.DESCRIPTION <> "" Then
                        UltraTabControl2.Tabs("NAPOMENA").Appearance.ForeColor = Color.Yellow
                    End If
                End If


                ' Runs only after every row is in the table, so the totals cover all of them.
                Recalculate()
                grdStavke.UpdateData()

                SetDataGridAppearence()

                DisplayDocumentsCountsOnButtons()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Starts a new order from an offer in mode 3. The header values go into the current
    ''' m_SellerOrder object, which is not replaced. SO_ID and BILL_ID are set to 0, and the dates
    ''' become now and seven days from now.
    ''' </summary>
    Sub LoadOffer(ByVal oOffer As FIN_Offer)
        Try
            ClearControls()

            SetMode(3, Nothing)

            m_dtDataSource.Rows.Clear()

            dtOrderDate.Value = Now
            dtDatePlanedEnd.Value = Now.AddDays(7)
            m_SellerOrder.COMPANY_ID = oOffer.COMPANY_ID
            m_SellerOrder.CONTACT_ID = oOffer.CONTACT_ID
            m_SellerOrder.SO_ID = 0
            m_SellerOrder.BILL_ID = 0
            m_SellerOrder.SN_ID = oOffer.SERVICE_NALOG_ID

            lblCompany.Text = oOffer.COMPANY_NAME
            lblContact.Text = oOffer.CONTACT_NAME
            txtDescription.Text = oOffer.DESCRIPTION

            ' Runs after COMPANY_ID is set, so the price-list and discount lookup uses the offer's
            ' company.
            SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_SellerOrder.COMPANY_ID, 0)

            lblPonuda.Text = oOffer.OFFER_LABEL
            ' Keeps a link to the source offer on the new order.
            m_SellerOrder.OFFER_ID = oOffer.ID

            Dim i As Integer
            For i = 0 To oOffer.dtArticals.Rows.Count - 1
                Try

                    Dim drNew As DataRow
                    drNew = m_dtDataSource.Rows.Add()

                    ' An ID of 0 marks every copied row as a new item for the order.
                    drNew("ID") = 0
                    drNew("NAZIV") = oOffer.dtArticals.Rows(i)("ART_NAZIV")
                    drNew("OPIS") = oOffer.dtArticals.Rows(i)("OA_ART_OPIS")
                    drNew("ARTIKAL_ID") = oOffer.dtArticals.Rows(i)("OA_ART_ID")
                    drNew("CODE") = oOffer.dtArticals.Rows(i)("ART_SIFRA")
                    drNew("QUANTITY") = oOffer.dtArticals.Rows(i)("OA_COUNT")
                    drNew("RABAT") = oOffer.dtArticals.Rows(i)("OA_DISCOUNT")
                    drNew("JED_MJERE") = oOffer.dtArticals.Rows(i)("OA_MJERA")

                    drNew("PRICE") = GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE")
                    drNew("MPC") = GetValue(oOffer.dtArticals.Rows(i), "OA_MPC")
                    ' The discounted retail price comes straight from the offer's
                    ' OA_MPC_WITH_DISCOUNT column.
                    drNew("MPC_RABAT") = GetValue(oOffer.dtArticals.Rows(i), "OA_MPC_WITH_DISCOUNT")

                    drNew("ART_PN") = GetValue(oOffer.dtArticals.Rows(i), "OA_PN")

                    ' Uses the same discount formula as LoadData, this time with the offer's
                    ' price, discount and count columns.
                    drNew("PRICE_RABAT") = GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE") -
                                           (GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE") * GetValue(oOffer.dtArticals.Rows(i), "OA_DISCOUNT") / 100)
                    drNew("TOTAL") = RoundDecimal(drNew("PRICE_RABAT") * GetValue(oOffer.dtArticals.Rows(i), "OA_COUNT"), 2)

                    drNew("PDV") = GetValue(oOffer.dtArticals.Rows(i), "TAX_VALUE")
                    drNew("PNP") = GetValue(oOffer.dtArticals.Rows(i), "TAX_PNP_VALUE")

                    drNew("PDV_ID") = GetValue(oOffer.dtArticals.Rows(i), "OA_TAX_ID")
                    drNew("DESCRIPTION_ADDITIONAL") = GetValue(oOffer.dtArticals.Rows(i), "OA_ART_OPIS2")
                    
                    drNew("DELETED") = False
                    drNew("DELETE") = "BRIŠI"

                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next
            ' Recalculates once after all offer rows are copied, then commits the grid data.
            Recalculate()
            grdStavke.UpdateData()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


#End Region

End Class
