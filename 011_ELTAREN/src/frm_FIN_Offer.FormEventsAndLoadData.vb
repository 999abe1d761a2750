' Drives the offer editor's lifecycle: it asks for confirmation before closing, styles and
' configures the form on load, and fills the item grid's backing table either from a saved offer
' or from a service order. The Load handler applies colours and setting-dependent button
' visibility. In modes 1 and 3 it also queues EnterEditModeOnAddRow, which puts the cursor into
' the grid's template add row. LoadData switches to mode 2, copies the header fields from m_Offer,
' rebuilds m_dtDataSource row by row, then recalculates totals. LoadServisniNalogArticles either
' starts mode 3 with an empty table or keeps the existing rows flagged DELETED, then appends the
' service order's items and applies partner pricing.
Imports System.Data.SqlClient
Imports DRATATO.Mod_Main
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.mod_Local
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports DRATATO.mod_Functions
Imports System.Drawing.Printing

Partial Public Class frm_FIN_Offer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A close is confirmed only when m_mode is not 2. Any answer other than OK sets e.Cancel, so
    ''' the form stays open and unsaved edits are kept.
    ''' </summary>
    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If m_mode <> 2 Then
            If MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
                e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Handles the form's own Load event despite its name. Tooltip texts are set first, then
    ''' colours, then the visibility and text of the setting-driven buttons.
    ''' </summary>
    Private Sub uctrlAccount_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        LoadStaticStrings()

        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground
        pan5.BackColor = Var_Color_PanelBackground
        pan6.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_TitleBackground

        lbl_DOC_MV_Type.BackColor = Var_Color_TitleBackground
        lblStavka.Appearance.BackColor = Var_Color_TitleBackground

        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle1)
        SET_GUI_TITLE_SMALL(lblTitle4)
        SET_GUI_TITLE_SMALL(lblTitle2)

        UltraTabControl1.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
        UltraTabControl1.ActiveTabAppearance.BackColor = Var_Color_TitleBackground
        UltraTabControl1.ActiveTabAppearance.BackColor2 = Var_Color_TitleBackground
        UltraTabControl1.Appearance.BackColor = Var_Color_FormBackground

        SET_GUI_LABEL_LINK(lblCompany, False)
        SET_GUI_LABEL_LINK(lblContact, False)
        SET_GUI_LABEL_VALUE(lblDateOffer, False)
        SET_GUI_LABEL_VALUE(lblDateValidity, False)
        SET_GUI_LABEL_VALUE(lblOffer, False)
        SET_GUI_LABEL_LINK(lblProdajniNalog, False)
        SET_GUI_LABEL_LINK(lblRacun, False)
        SET_GUI_LABEL_LINK(lblServisniNalog, False)
        SET_GUI_LABEL_VALUE(lblSkladiste, False)
        SET_GUI_LABEL_LINK(lblUpit, False)

        ' BeginInvoke posts the call to the message queue, so it runs only after this Load handler
        ' returns and the grid is fully set up. Focusing the grid from inside Load would happen
        ' before the form is shown.
        If m_mode = 1 Or m_mode = 3 Then
            grdStavke.BeginInvoke(New MethodInvoker(AddressOf Me.EnterEditModeOnAddRow))
        End If

        If G_Postavke_DB.FIN_HAVE_SELLER_ORDERS Then
            btnSellerOrder.Visible = True
        Else
            btnSellerOrder.Visible = False
        End If

        btnBill.Visible = True
        btnAvans.Visible = True
        btnPP.Visible = G_Postavke_LOCAL.USE_PP_OPTION
        btnPP2.Visible = G_Postavke_LOCAL.USE_PP_OPTION

        btnPrintPreviewEUR_ENG.Enabled = G_Postavke_DB.FIN_HAVE_EUR_BILL_PONUDA

        ' The alternative print button is labelled EUR when the base currency is not EUR. When the
        ' base currency already is EUR, the same button is labelled ENG.
        If G_Postavke_DB.BASE_VALUTA_ISO <> "EUR" Then
            btnPrintPreviewEUR_ENG.Text = "Pregled dok. - EUR"
        Else
            btnPrintPreviewEUR_ENG.Text = "Pregled dok. - ENG"
        End If

        If G_Postavke_LOCAL.FIN_MAXIMIZE_BILL_FORM Then
            Me.WindowState = FormWindowState.Maximized
        End If

    End Sub

    ''' <summary>
    ''' Chooses the starting cell of the template add row from the fiscal search index. Index 1 with
    ''' codes shown selects CODE. Index 2 with barcodes shown, and the column present, selects
    ''' ART_BAR_KOD. Everything else falls back to NAZIV. Any exception is ignored, so a focus
    ''' failure never interrupts opening the form.
    ''' </summary>
    Private Sub EnterEditModeOnAddRow()

        Try

            grdStavke.Focus()

            ' The configuration is created on first use because the condition below reads
            ' MP_ARTIKAL_SEARCH_INDEX from it.
            If varConfig_FISKALIZACIJA Is Nothing Then
                Init_Config_Fiskalizacija()
            End If

            Dim bExistBarCode As Boolean
            ' The barcode column may be missing from the grid layout. Indexing Cells with a
            ' missing key would throw, so its existence is checked before it can be chosen.
            bExistBarCode = grdStavke.Rows.TemplateAddRow.Cells.Exists("ART_BAR_KOD")

            If varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 1 And (G_Postavke_LOCAL.Show_SIFRA = True) Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("CODE")
            ElseIf varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 2 And (G_Postavke_LOCAL.SHOW_BAR_KOD = True) And bExistBarCode Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("ART_BAR_KOD")
            Else
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
            End If

            ' Edit mode is entered on the chosen ActiveCell first, and then the cell is activated,
            ' so typing goes straight into it.
            grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)

            grdStavke.PerformAction(UltraGridAction.ActivateCell, False, False)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Sets button tooltips, including the keyboard shortcut hints shown to the user. Any error is
    ''' reported through SHOW_EXCEPTION_MESSAGE.
    ''' </summary>
    Public Sub LoadStaticStrings()
        Try

            ttInfo.SetToolTip(btnArticleList, "Lista artikala (F3) ")
            ttInfo.SetToolTip(btnGridSettings, "Postavke vidljivih stupaca stavki")
            ttInfo.SetToolTip(btnEdit, "Izmjena ponude (F6)")
            ttInfo.SetToolTip(btnSave, "Spremanje ponude (F9)")
            ttInfo.SetToolTip(btnClose, "Zatvaranje ponude (Esc)")
            ttInfo.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")
            ttInfo.SetToolTip(btnAutoImport, "Uvoz")


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' For a reserved offer, the label shows the active text while DATE_VALID is later than the
    ''' current time, otherwise the expired text. For example, DATE_VALID yesterday gives ISTEKLA
    ''' REZERVACIJA. Unreserved offers hide the label.
    ''' </summary>
    Public Sub SetReservedLabel()
        Try
            If m_Offer.IS_RESERVED Then
                If m_Offer.DATE_VALID > Now() Then
                    lblRESERVED.Text = "REZERVIRANO"
                Else
                    lblRESERVED.Text = "ISTEKLA REZERVACIJA"
                End If
                lblRESERVED.Visible = True
            Else
                lblRESERVED.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Replaces m_Offer, resets the controls, switches to mode 2 and empties the grid table before
    ''' any data is copied in. Without the clear, rows from a previously loaded offer would remain.
    ''' </summary>
    Public Sub LoadData(ByVal myOffer As FIN_Offer)
        Try
            m_Offer = myOffer

            ClearControls()

            SetMode(2, Nothing)

            m_dtDataSource.Rows.Clear()

            Me.Text = "ID: " & m_Offer.ID.ToString

            lblTitle.Text = "Ponuda broj:" & m_Offer.OFFER_LABEL

            dtOfferDate.Value = m_Offer.DATE_DOCUMENT
            lblDateOffer.Text = DateToString(m_Offer.DATE_DOCUMENT, False)

            dtOfferValidity.Value = m_Offer.DATE_VALID
            lblDateValidity.Text = DateToString(m_Offer.DATE_VALID, False)

            lblCompany.Text = m_Offer.COMPANY_NAME
            lblContact.Text = m_Offer.CONTACT_NAME
            txtNapomena.Text = m_Offer.DESCRIPTION

            txtNapomena_INTERNA.Text = m_Offer.DESCRIPTION_INTERN

            ' The internal-note tab is selected first and the base tab second. When both notes
            ' have text, BASE ends up selected and both tab captions turn yellow.
            If txtNapomena_INTERNA.Text.Trim <> "" Then
                UltraTabControl1.Tabs("INTERNA").Selected = True
                UltraTabControl1.Tabs("INTERNA").Appearance.ForeColor = Color.Yellow
            End If

            If txtNapomena.Text.Trim <> "" Then
                UltraTabControl1.Tabs("BASE").Selected = True
                UltraTabControl1.Tabs("BASE").Appearance.ForeColor = Color.Yellow
            End If

            lblOffer.Text = m_Offer.OFFER_LABEL
            lblProdajniNalog.Text = m_Offer.AVANS_BROJ
            lblRacun.Text = m_Offer.BILL_BROJ
            lblServisniNalog.Text = m_Offer.SERVICE_NALOG_LABEL
            lblSkladiste.Text = m_Offer.SKLADISTE
            lblUpit.Text = m_Offer.UPIT_LABEL

            SetReservedLabel()


            Dim i As Integer
            Dim myRow As DataRow

            lblPDV.Text = "0"
            lblTotal.Text = "0"

            ' An empty OFFER_LABEL is shown as a dash instead of a blank label.
            If m_Offer.OFFER_LABEL = "" Then
                lblOffer.Text = "-"
            Else
                lblOffer.Text = m_Offer.OFFER_LABEL
            End If

            ' The label's final text is SO_BROJ, replacing the AVANS_BROJ value assigned above.
            lblProdajniNalog.Text = m_Offer.SO_BROJ

            ' With no article table, Recalculate and UpdateData are skipped and both totals stay
            ' at the "0" set above.
            If Not m_Offer.dtArticals Is Nothing Then
                For i = 0 To m_Offer.dtArticals.Rows.Count - 1

                    ' Each row has its own Try, so a bad source row reports its error and the loop
                    ' continues. The row already added by Rows.Add stays in the table with
                    ' whatever columns were filled before the failure.
                    Try

                        myRow = m_dtDataSource.Rows.Add()
                        myRow.Item("ID") = m_Offer.dtArticals.Rows(i).Item("OA_ID")
                        myRow.Item("NAZIV") = m_Offer.dtArticals.Rows(i).Item("ART_NAZIV")
                        myRow.Item("OPIS") = m_Offer.dtArticals.Rows(i).Item("OA_ART_OPIS")
                        myRow.Item("ARTIKAL_ID") = m_Offer.dtArticals.Rows(i).Item("OA_ART_ID")
                        myRow.Item("CODE") = m_Offer.dtArticals.Rows(i).Item("ART_SIFRA")
                        myRow.Item("KPD") = GetStringValue(m_Offer.dtArticals.Rows(i), "ART_SIFRA_KPD")
                        myRow.Item("ART_BAR_KOD") = GetValue(m_Offer.dtArticals.Rows(i), "ART_BAR_KOD")
                        myRow.Item("QUANTITY") = m_Offer.dtArticals.Rows(i).Item("OA_COUNT")
                        myRow.Item("RABAT") = m_Offer.dtArticals.Rows(i).Item("OA_DISCOUNT")
                        myRow.Item("JED_MJERE") = m_Offer.dtArticals.Rows(i).Item("OA_MJERA")
                        myRow.Item("PRICE") = GetValue(m_Offer.dtArticals.Rows(i), "OA_PRICE")
                        myRow.Item("ART_PN") = GetValue(m_Offer.dtArticals.Rows(i), "OA_PN")


                        ' m_IS_PP_MARZA is set to True when any loaded row carries the margin-tax
                        ' flag; this method does not set it back to False. Rows without the flag
                        ' get a purchase price of 0 in PP_MARZA_NABAVNA_CIJENA.
                        Dim bIsPPM As Boolean = GetValue(m_Offer.dtArticals.Rows(i), "TAX_IS_PP_MARZA")

                        If bIsPPM = True Then
                            myRow.Item("HAVE_PP_MARZA") = True
                            m_IS_PP_MARZA = True
                            myRow.Item("PP_MARZA_NABAVNA_CIJENA") = GetValue(m_Offer.dtArticals.Rows(i), "ART_PRICE_NABAVA")

                        Else
                            myRow.Item("HAVE_PP_MARZA") = False
                            myRow.Item("PP_MARZA_NABAVNA_CIJENA") = 0
                        End If

                        ' Discounted unit price is price − price × discount / 100. For example,
                        ' price 200 and discount 15 give 200 − 30 = 170. With OA_COUNT 3, TOTAL is
                        ' RoundDecimal(510, 2) = 510.
                        myRow.Item("PRICE_RABAT") = GetValue(m_Offer.dtArticals.Rows(i), "OA_PRICE") - (GetValue(m_Offer.dtArticals.Rows(i), "OA_PRICE") * GetValue(m_Offer.dtArticals.Rows(i), "OA_DISCOUNT")) / 100
                        myRow.Item("TOTAL") = RoundDecimal(myRow.Item("PRICE_RABAT") * GetValue(m_Offer.dtArticals.Rows(i), "OA_COUNT"), 2)
                        myRow.Item("PDV") = GetValue(m_Offer.dtArticals.Rows(i), "TAX_VALUE")

                        myRow.Item("PNP") = GetValue(m_Offer.dtArticals.Rows(i), "TAX_PNP_VALUE")

                        myRow.Item("PDV_ID") = GetValue(m_Offer.dtArticals.Rows(i), "OA_TAX_ID")

                        myRow.Item("DESCRIPTION_ADDITIONAL") = GetValue(m_Offer.dtArticals.Rows(i), "OA_ART_OPIS2")
                        myRow.Item("DELETED") = False

                        myRow.Item("DELETE") = "BRIŠI"
                        myRow.Item("MPC") = GetValue(m_Offer.dtArticals.Rows(i), "OA_MPC")
                        myRow.Item("MPC_RABAT") = GetValue(m_Offer.dtArticals.Rows(i), "OA_MPC_WITH_DISCOUNT")

                        myRow.Item("PRICE_NABAVA") = GetValue(m_Offer.dtArticals.Rows(i), "OA_PRICE_NABAVA")

                        ' The margin is (discounted price − purchase price) × quantity. With 170,
                        ' a purchase price of 120 and quantity 3, that gives 150. Unlike TOTAL,
                        ' this value is not rounded.
                        myRow.Item("RUC_TOTAL") = myRow.Item("PRICE_RABAT") * myRow.Item("QUANTITY") - myRow.Item("PRICE_NABAVA") * myRow.Item("QUANTITY")

                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)

                    End Try

                Next

                ' Totals are recalculated once after all rows are in place. UpdateData then
                ' commits the grid's pending changes to the bound table.
                Recalculate()
                grdStavke.UpdateData()

            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Fills the grid from a service order. When bChangeModeToInsert is True it enters mode 3 with
    ''' an empty table. Otherwise the existing rows stay but are flagged DELETED, and the new rows
    ''' are appended after them.
    ''' </summary>
    Public Sub LoadServisniNalogArticles(ByVal oNalog As SER_Nalog, Optional ByVal bChangeModeToInsert As Boolean = True)
        Try

            ClearControls()
            Dim i As Integer
            Dim myRow As DataRow

            If bChangeModeToInsert = True Then
                SetMode(3, Nothing)
                m_dtDataSource.Rows.Clear()
            Else
                For i = 0 To m_dtDataSource.Rows.Count - 1
                    m_dtDataSource.Rows(i).Item("DELETED") = True
                Next
            End If

            ' The offer date is today, and the validity date is today plus FIN_OFFER_DAYS_VALID
            ' days. For example, a setting of 15 makes the offer valid until 15 days from now.
            dtOfferDate.Value = Now()
            dtOfferValidity.Value = Now.AddDays(G_Postavke_DB.FIN_OFFER_DAYS_VALID)

            ' Partner, contact and service-order link are written into the current m_Offer, so
            ' m_Offer must already exist when this method is called.
            m_Offer.COMPANY_ID = oNalog.COMPANY_ID
            m_Offer.CONTACT_ID = oNalog.CONTACT_ID
            m_Offer.SERVICE_NALOG_ID = oNalog.ID
            m_Offer.SERVICE_NALOG_LABEL = oNalog.BROJNALOGA

            lblCompany.Text = oNalog.COMPANY_NAME
            lblContact.Text = oNalog.CONTACT_NAME

            If G_Postavke_LOCAL.SER_TRANSFER_DESC_TO_FROM_OFFER Then
                txtNapomena.Text = oNalog.NAPOMENA
            End If


            lblPDV.Text = "0"
            lblTotal.Text = "0"

            ' Unlike LoadData, these rows do not fill ART_BAR_KOD, PNP, ART_PN or the margin-tax
            ' columns. Their ID is 0, which marks them as not coming from saved offer items.
            For i = 0 To oNalog.dtArticals.Rows.Count - 1

                Try
                    myRow = m_dtDataSource.Rows.Add()
                    myRow.Item("ID") = 0
                    myRow.Item("NAZIV") = oNalog.dtArticals.Rows(i).Item("ART_NAZIV")
                    myRow.Item("OPIS") = oNalog.dtArticals.Rows(i).Item("SNA_ART_OPIS")
                    myRow.Item("ARTIKAL_ID") = oNalog.dtArticals.Rows(i).Item("SNA_ART_ID")
                    myRow.Item("CODE") = oNalog.dtArticals.Rows(i).Item("ART_SIFRA")
                    myRow.Item("KPD") = GetStringValue(oNalog.dtArticals.Rows(i), "ART_SIFRA_KPD")
                    myRow.Item("QUANTITY") = oNalog.dtArticals.Rows(i).Item("SNA_COUNT")
                    myRow.Item("RABAT") = oNalog.dtArticals.Rows(i).Item("SNA_DISCOUNT")
                    myRow.Item("JED_MJERE") = oNalog.dtArticals.Rows(i).Item("SNA_MJERA")
                    myRow.Item("PRICE") = GetValue(oNalog.dtArticals.Rows(i), "SNA_PRICE")
                    myRow.Item("MPC") = GetValue(oNalog.dtArticals.Rows(i), "SNA_MPC")
                    myRow.Item("MPC_RABAT") = oNalog.dtArticals.Rows(i).Item("SNA_MPC_WITH_DISCOUNT")

                    myRow.Item("PRICE_RABAT") = GetValue(oNalog.dtArticals.Rows(i), "SNA_PRICE") - (GetValue(oNalog.dtArticals.Rows(i), "SNA_PRICE") * GetValue(oNalog.dtArticals.Rows(i), "SNA_DISCOUNT")) / 100
                    myRow.Item("TOTAL") = RoundDecimal(myRow.Item("PRICE_RABAT") * GetValue(oNalog.dtArticals.Rows(i), "SNA_COUNT"), 2)
                    myRow.Item("PDV") = GetValue(oNalog.dtArticals.Rows(i), "TAX_VALUE")
                    myRow.Item("PDV_ID") = GetValue(oNalog.dtArticals.Rows(i), "SNA_TAX_ID")
                    myRow.Item("DESCRIPTION_ADDITIONAL") = GetValue(oNalog.dtArticals.Rows(i), "SNA_ART_OPIS2")

                    myRow.Item("DELETED") = False

                    myRow.Item("DELETE") = "BRIŠI"
                    ' MPC_RABAT is recomputed here, replacing the value read from the service
                    ' order above. It equals price × (1 + VAT/100) × (1 − discount/100), rounded
                    ' to 2 places. For example, 100 at 25% VAT with a 10% discount gives 100 ×
                    ' 1.25 × 0.9 = 112.5.
                    myRow.Item("MPC_RABAT") = RoundDecimal(myRow.Item("PRICE") * (1 + (myRow.Item("PDV") / 100)) * (1 - (myRow.Item("RABAT") / 100)), 2)

                    ' With the purchase price fixed at 0, RUC_TOTAL equals the discounted price ×
                    ' quantity, which is the unrounded TOTAL.
                    myRow.Item("PRICE_NABAVA") = 0
                    myRow.Item("RUC_TOTAL") = myRow.Item("PRICE_RABAT") * myRow.Item("QUANTITY") - myRow.Item("PRICE_NABAVA") * myRow.Item("QUANTITY")

                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)

                End Try

            Next

            ' Totals are computed before the partner pricing call below. That call receives the
            ' company ID just copied from the service order, and the grid's UpdateData runs only
            ' after it.
            Recalculate()

            'POSEBNE CIJENE ZA PARTNERA / AUTO RABAT
            SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Offer.COMPANY_ID, 0)
            'POSEBNE CIJENE ZA PARTNERA / AUTO RABAT

            grdStavke.UpdateData()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

End Class
