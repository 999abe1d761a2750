' Drives the offer form's modes and its totals. SetMode binds the item table to the grid through a
' view that hides rows flagged DELETED. It then either prepares a new offer or keeps the loaded
' one, switches the controls between edit and read-only layouts, and calls Recalculate.
' Recalculate picks a calculation from the margin flag and the offer's MV_TYPE_ID. Recalculate_MP
' works back from discounted retail prices to tax and net amounts, while Recalculate_VP lets the
' offer object summarise taxes and builds the total up from the net bases; both write the shared
' form-level sums into the total labels and end in Check_DOC_MV_Type.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global

Partial Public Class frm_FIN_Offer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These form-level sums are reset at the start of each recalculation. In Recalculate_MP dTotal
    ''' holds the gross total, but in Recalculate_VP it holds the net tax base, so its meaning
    ''' depends on which path ran last.
    ''' </summary>
    Dim dTotal As Double
    Dim dPDV As Double
    Dim dPNP As Double
    Dim dPN As Double
    Public m_IS_PP_MARZA As Boolean
    Dim oDV As DataView 'Datatable koji sadzi vrijendosti za subindekse

    ''' <summary>
    ''' SetMode mode 3 puts this warehouse on a new offer, so it must be set before that call; if
    ''' the name lookup for it fails, the failure is silently ignored.
    ''' </summary>
    Dim m_skl_id As Integer

    ''' <summary>
    ''' Resets the header labels and totals for a blank offer. The validity date is left empty here,
    ''' and SetMode fills it in afterwards for a new offer.
    ''' </summary>
    Sub ClearControls()
        lblOffer.Text = ""
        lblNetto.Text = "0"
        lblPDV.Text = "0"
        lblTotal.Text = "0"
        lblProdajniNalog.Text = ""
        lblCompany.Text = ""
        lblRacun.Text = ""
        lblContact.Text = ""
        dtOfferDate.Value = Now
        dtOfferValidity.Value = Nothing

    End Sub

    ''' <summary>
    ''' Mode 3 starts a new offer, 1 edits and 2 shows the loaded offer read-only. Only mode 3
    ''' creates m_Offer, so for modes 1 and 2 it must already be set, because the closing
    ''' Recalculate reads it. Exceptions are shown as a message instead of propagating.
    ''' </summary>
    Sub SetMode(mode As Integer, Optional oFilter As BASE_FILTER = Nothing)
        '1.EDIT
        '2.READ_ONLY
        '3.ADD
        m_mode = mode
        Try
            Load_Postavke_FINANCE(False)

            ' The item table is built only while the grid's first band has no columns; later calls
            ' keep the table already bound.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then m_dtDataSource = CreateAccount_DataSource()

            oDV = New DataView(m_dtDataSource)
            ' Rows flagged DELETED stay in m_dtDataSource but are hidden from the grid, so
            ' Recalculate_MP's row loop sees only the remaining rows.
            oDV.RowFilter = "DELETED=FALSE"

            grdStavke.DataSource = oDV


            If mode = 3 Then 'ADDING

                LoadProductsValueList()

                ClearControls()

                ' This must follow ClearControls, which blanks the validity date. For example,
                ' with FIN_OFFER_DAYS_VALID = 15 the offer is valid until 15 days from now.
                dtOfferValidity.Value = Now.AddDays(G_Postavke_DB.FIN_OFFER_DAYS_VALID)

                m_Offer = New FIN_Offer

                If m_dtDataSource Is Nothing Then
                    m_dtDataSource = CreateAccount_DataSource()
                    grdStavke.DataSource = m_dtDataSource
                End If

                'Postavke skladista (ako sam u nekom skladistu)
                Try
                    m_Offer.SKLADISTE_ID = m_skl_id
                    m_Offer.SKLADISTE = GetSkladisteName_BySklad_ID(m_skl_id)
                    lblSkladiste.Text = m_Offer.SKLADISTE

                Catch ex As Exception

                End Try


                lblTitle.Text = "Unos ponude"

                ' Clearing the table also empties the bound view, so a new offer starts with no
                ' items even if the form showed a previous one.
                m_dtDataSource.Rows.Clear()

                If Not oFilter Is Nothing Then
                    m_Offer.CONTACT_ID = oFilter.ContactID
                    m_Offer.CONTACT_NAME = oFilter.ContactName
                    lblContact.Text = oFilter.ContactName
                    m_Offer.COMPANY_ID = oFilter.CompanyID
                    m_Offer.COMPANY_NAME = oFilter.CompanyName
                    lblCompany.Text = oFilter.CompanyName

                    'project label to description
                    If G_Postavke_DB.PRO_TRANSFER_PROJECT_LABEL_TO_OFFER_DESCRIPTION And oFilter.PROJECT <> "" Then
                        txtNapomena.Text = "Projekt: " & oFilter.PROJECT
                    End If


                    'cijene rabati za kompaniju
                    SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Offer.COMPANY_ID, 0)
                End If



                SetGUI_EditMode()

            ElseIf mode = 1 Then 'EDIT

                LoadProductsValueList()


                SetGUI_EditMode()

            ElseIf mode = 2 Then 'READ_ONLY

                SetGUI_ReadOnlyMode()

            End If

            SetDataGridAppearence()

            ' Recalculate runs for every mode, so the total labels match the rows just bound.
            Recalculate()




        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try

    End Sub

#Region "SET"

    ''' <summary>
    ''' The grid's container shrinks to leave room for pan4 plus a 5-pixel gap. Dates show as labels
    ''' instead of pickers, the list buttons disappear, and the labels widen to lblOffer's width to
    ''' take their place.
    ''' </summary>
    Sub SetGUI_ReadOnlyMode()

        CancelToolStripMenuItem.Enabled = False

        SplitContainer1.Size = New Size(panMain.Width - pan4.Width - 5, panMain.Height)

        pan4.Visible = True

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True


        SET_GUI_TEXTBOX(txtNapomena, False, False, False)
        SET_GUI_TEXTBOX(txtNapomena_INTERNA, False, False, False)


        lblDateOffer.Visible = True
        lblDateOffer.Font = Var_Font_Mode_ReadOnly
        lblDateOffer.BackColor = Var_Color_Mode_ReadOnly
        dtOfferDate.Visible = False

        lblDateValidity.Visible = True
        lblDateValidity.Font = Var_Font_Mode_ReadOnly
        lblDateValidity.BackColor = Var_Color_Mode_ReadOnly
        dtOfferValidity.Visible = False


        lblCompany.Visible = True
        lblContact.Visible = True
        btnListComp.Visible = False
        btnListContacts.Visible = False
        btnListaSkladista.Visible = False
        btnSNList.Visible = False
        btnListUpiti.Visible = False

        lblSkladiste.Width = lblOffer.Width
        lblCompany.Width = lblOffer.Width
        lblContact.Width = lblOffer.Width
        lblServisniNalog.Width = lblOffer.Width
        lblUpit.Width = lblOffer.Width
    End Sub


    Sub SetGUI_EditMode()

        ' Takes the grid out of cell editing before the layout changes.
        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)

        CancelToolStripMenuItem.Enabled = True

        SplitContainer1.Size = panMain.Size

        pan4.Visible = False

        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False


        SET_GUI_TEXTBOX(txtNapomena, True, False, False)
        SET_GUI_TEXTBOX(txtNapomena_INTERNA, True, False, False)

        lblDateOffer.Visible = False
        lblDateValidity.Visible = False
        dtOfferDate.Visible = True
        dtOfferValidity.Visible = True

        lblCompany.Visible = True
        lblContact.Visible = True
        btnListComp.Visible = True
        btnListContacts.Visible = True
        btnListaSkladista.Visible = True
        btnSNList.Visible = True
        btnListUpiti.Visible = True

        ' Labels are 30 pixels narrower than lblOffer here, leaving room for the list buttons made
        ' visible above; read-only mode gives that space back.
        lblSkladiste.Width = lblOffer.Width - 30
        lblCompany.Width = lblOffer.Width - 30
        lblContact.Width = lblOffer.Width - 30
        lblServisniNalog.Width = lblOffer.Width - 30
        lblUpit.Width = lblOffer.Width - 30
    End Sub

    ''' <summary>
    ''' The margin flag is checked first. After that, MV_TYPE_ID 2 goes to Recalculate_MP and 1 to
    ''' Recalculate_VP. Any other type only runs Check_DOC_MV_Type and leaves the total labels
    ''' unchanged.
    ''' </summary>
    Sub Recalculate()

        Try
            ' While any row sets this flag, the margin calculation is forced and the type
            ' becomes 3. Recalculate_MP clears it and sets it again per margin row.
            If m_IS_PP_MARZA = True Then

                m_Offer.MV_TYPE_ID = 3

                Recalculate_MP() 'marza poreza


            ElseIf m_Offer.MV_TYPE_ID = 2 Then
                m_Offer.MV_TYPE_ID = 2
                Recalculate_MP() 'Odredbe marzu
            ElseIf m_Offer.MV_TYPE_ID = 1 Then
                m_Offer.MV_TYPE_ID = 1
                Recalculate_VP() 'Viskostruki porez
            Else 'OSTALI TIPOVI
                Check_DOC_MV_Type()
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Works back from discounted retail prices. Each visible row adds MPC_RABAT times QUANTITY to
    ''' the gross total, tax is extracted from the part above ART_PN, and net is what remains after
    ''' the VAT, PNP and ART_PN totals are taken off.
    ''' </summary>
    Sub Recalculate_MP()

        Try
            ' Moving focus off the grid and then calling UpdateData pushes any pending cell edit
            ' into the table before the loop reads values.
            lblTotal.Focus()

            Dim i As Integer
            dTotal = 0
            dPDV = 0
            dPNP = 0
            dPN = 0
            m_IS_PP_MARZA = False
            Dim NAB_CJENA As Double
            Dim dTotal_MARZA As Double = 0

            grdStavke.UpdateData()


            For i = 0 To grdStavke.Rows.Count - 1

                ' DELETED rows are also skipped here, in case the grid is bound to the unfiltered
                ' table rather than the view.
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then

                    NAB_CJENA = GetValue(grdStavke.Rows(i), "ART_PN") 'marza

                    dTotal = dTotal + RoundDecimal(GetValue(grdStavke.Rows(i), "MPC_RABAT") * GetValue(grdStavke.Rows(i), "QUANTITY"), 2)

                    If GetValue(grdStavke.Rows(i), "HAVE_PP_MARZA") Then
                        m_IS_PP_MARZA = True
                        ' VAT applies only to a positive margin over the purchase price and
                        ' ART_PN. Selling at or below it adds no VAT.
                        If GetValue(grdStavke.Rows(i), "MPC_RABAT") > GetValue(grdStavke.Rows(i), "PP_MARZA_NABAVNA_CIJENA") + NAB_CJENA Then
                            ' For example, QUANTITY 2, MPC_RABAT 150, PP_MARZA_NABAVNA_CIJENA 100,
                            ' ART_PN 0 and PDV 25 give a margin of 2 × 50 = 100 and VAT of 100 ×
                            ' 25 / 125 = 20.
                            dPDV = dPDV + RoundDecimal((RoundDecimal(GetValue(grdStavke.Rows(i), "QUANTITY") * ((GetValue(grdStavke.Rows(i), "MPC_RABAT") - GetValue(grdStavke.Rows(i), "PP_MARZA_NABAVNA_CIJENA")) - NAB_CJENA), 2) * GetValue(grdStavke.Rows(i), "PDV")) / (GetValue(grdStavke.Rows(i), "PDV") + 100), 2)
                        End If

                    Else
                        ' Non-margin rows split VAT and PNP out of the gross amount above ART_PN
                        ' in proportion to their rates. For example, QUANTITY 1, MPC_RABAT 128,
                        ' ART_PN 0, PDV 25 and PNP 3 give VAT 128 × 25 / 128 = 25 and PNP 128 × 3
                        ' / 128 = 3.
                        dPDV = dPDV + RoundDecimal((RoundDecimal(GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC_RABAT") - NAB_CJENA), 2) * GetValue(grdStavke.Rows(i), "PDV")) / (GetValue(grdStavke.Rows(i), "PDV") + GetValue(grdStavke.Rows(i), "PNP") + 100), 2)
                        dPNP = dPNP + RoundDecimal((RoundDecimal(GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC_RABAT") - NAB_CJENA), 2) * GetValue(grdStavke.Rows(i), "PNP")) / (GetValue(grdStavke.Rows(i), "PDV") + GetValue(grdStavke.Rows(i), "PNP") + 100), 2)
                    End If

                    dTotal_MARZA = dTotal_MARZA + GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC") - GetValue(grdStavke.Rows(i), "MPC_RABAT"))

                    ' ART_PN amounts are kept in their own sum, so they can be subtracted from net
                    ' and shown on panPN.
                    dPN = dPN + NAB_CJENA * GetValue(grdStavke.Rows(i), "QUANTITY")


                End If

            Next

            ' Per-row amounts are already rounded; the sums are rounded again to remove
            ' floating-point drift.
            dPDV = RoundDecimal(dPDV, 2)
            dPNP = RoundDecimal(dPNP, 2)
            dTotal = RoundDecimal(dTotal, 2)

            ' PP_IZNOS is added after the row total is rounded, so it also ends up in the net
            ' amount computed below.
            dTotal = dTotal + RoundDecimal(m_Offer.PP_IZNOS, 2)
            dTotal_MARZA = RoundDecimal(dTotal_MARZA, 2)

            lblTotal.Text = DoubleToString(dTotal)
            lblPDV.Text = DoubleToString(dPDV)

            ' Continuing the 128 example with no PP_IZNOS and ART_PN 0, net is 128 − 25 − 3 − 0 =
            ' 100.
            lblNetto.Text = DoubleToString(dTotal - dPDV - dPNP - dPN)

            If m_Offer.PP_IZNOS <> 0 Then
                lblPP.Text = DoubleToString(m_Offer.PP_IZNOS)
                panPP.Visible = True
            Else
                panPP.Visible = False
            End If

            If dPN <> 0 Then
                lblPovratnaNaknada.Text = DoubleToString(dPN)
                panPN.Visible = True
            Else
                panPN.Visible = False
            End If

            Check_DOC_MV_Type()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the total up from net bases. The offer object summarises the item table, and this
    ''' method adds up its PDV and PNP tables and its PN_IZNOS amount.
    ''' </summary>
    Sub Recalculate_VP()

        Try
            ' Pending grid edits are committed before the table is handed to m_Offer; here this
            ' happens before the focus change, in the reverse order from Recalculate_MP.
            grdStavke.UpdateData()

            lblTotal.Focus()

            dTotal = 0
            dPDV = 0
            dPNP = 0
            dPN = 0

            ' The whole item table is passed, not the DELETED-filtered view. PDV_DTable,
            ' PNP_DTable and PN_IZNOS are read from m_Offer after this call.
            m_Offer.dtImput = m_dtDataSource
            m_Offer.RekapitulacijaPoreza_EDIT_MODE(False)

            dPN = m_Offer.PN_IZNOS

            Dim i As Integer
            For i = 0 To m_Offer.PDV_DTable.Rows.Count - 1
                dPDV = dPDV + RoundDecimal(GetValue(m_Offer.PDV_DTable.Rows(i), "PDV_iznos"), 2)
                ' Tax amounts are rounded per row, but bases are summed unrounded and rounded once
                ' after the loop.
                dTotal = dTotal + GetValue(m_Offer.PDV_DTable.Rows(i), "PDV_osnovica")
            Next

            For i = 0 To m_Offer.PNP_DTable.Rows.Count - 1
                dPNP = dPNP + RoundDecimal(GetValue(m_Offer.PNP_DTable.Rows(i), "PNP_iznos"), 2)
            Next


            dPDV = RoundDecimal(dPDV, 2)
            dTotal = RoundDecimal(dTotal, 2)
            dPNP = RoundDecimal(dPNP, 2)

            If dPN <> 0 Then
                lblPovratnaNaknada.Text = DoubleToString(dPN)
                panPN.Visible = True
            Else
                panPN.Visible = False
            End If

            If m_Offer.PP_IZNOS <> 0 Then
                lblPP.Text = DoubleToString(m_Offer.PP_IZNOS)
                panPP.Visible = True
            Else
                panPP.Visible = False
            End If

            ' For example, a base of 100, PDV 25, PNP 0, PN 0.50 and PP_IZNOS 0 show a total of
            ' 125.50 and a net of 100.
            lblTotal.Text = DoubleToString(dTotal + dPDV + dPNP + dPN + m_Offer.PP_IZNOS)
            lblPDV.Text = DoubleToString(dPDV)
            lblNetto.Text = DoubleToString(dTotal)

            'Set doc MV check
            Check_DOC_MV_Type()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

End Class
