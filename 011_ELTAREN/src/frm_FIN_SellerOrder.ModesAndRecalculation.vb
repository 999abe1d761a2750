' Switches the seller-order form between new, edit and read-only states and recomputes the order's
' totals from its line items. SetMode prepares the order object and grid for the chosen mode,
' applies the matching control layout and then calls Recalculate. Recalculate picks the retail or
' wholesale calculation from the margin flag and the order's movement type. Both calculations fill
' the shared form totals dTotal, dPDV, dPNP, dPN and dTotal_MPC, and both end by calling
' Check_DOC_MV_Type, which may change the movement type, rerun a calculation and set the type
' label.
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Documents.Excel
Imports DRATATO.mod_Export_To_Excel
Imports System.Math

Partial Public Class frm_FIN_SellerOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The mode decides the setup: 3 starts a blank order, 1 switches to editing and 2 shows it
    ''' read-only; any other value skips that setup but still applies grid appearance and
    ''' recalculates. m_mode is stored first because Check_DOC_MV_Type reads it during the final
    ''' Recalculate.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer, Optional ByVal oFilter As DRATATO.BASE_FILTER = Nothing)
        m_mode = mode

        Try

            Load_Postavke_FINANCE(False)

            If mode = 3 Then
                Me.LoadProductsValueList()


                ClearControls()

                ' A new order defaults its planned end date to a week from now.
                dtDatePlanedEnd.Value = Now.AddDays(7)
                ' A fresh order object replaces any previous one, owned by the logged-in user and
                ' starting in the configured initial status.
                m_SellerOrder = New FIN_SellerOrder
                m_SellerOrder.USR_ID_RESPONSABLE = G_Korisnik_Logged.ID
                m_SellerOrder.STATUS_ID = G_Postavke_LOCAL.SO_STATUS_ID_POCETNI
                Me.lblStatus.Text = GetSO_StatusByID(G_Postavke_LOCAL.SO_STATUS_ID_POCETNI)
                Me.lblUserResponsable.Text = G_Korisnik_Logged.FIRST_NAME + " " + G_Korisnik_Logged.LAST_NAME

                ' The grid's table is created and bound only once; later entries into mode 3 reuse
                ' it and just empty its rows below.
                If m_dtDataSource Is Nothing Then
                    m_dtDataSource = CreateAccount_DataSource()
                    grdStavke.DataSource = m_dtDataSource
                End If
                Me.lblTitle.Text = "Unos prodajnog naloga"
                m_dtDataSource.Rows.Clear()

                ' When opened with a filter, the contact and company are copied from it, and
                ' SetCompany_AutoRabat_PosebniCjenik is called with m_dt_CompanyCjenik,
                ' m_COMPANY_RABAT and the new company ID.
                If oFilter IsNot Nothing Then
                    m_SellerOrder.CONTACT_ID = oFilter.ContactID
                    m_SellerOrder.CONTACT_NAME = oFilter.ContactName
                    Me.lblContact.Text = oFilter.ContactName
                    m_SellerOrder.COMPANY_ID = oFilter.CompanyID
                    m_SellerOrder.COMPANY_NAME = oFilter.CompanyName
                    Me.lblCompany.Text = oFilter.CompanyName

                    SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_SellerOrder.COMPANY_ID, Nothing)
                End If

                SetGUI_EditMode()
            ElseIf (mode = 1) Then

                ' Edit mode keeps the current order and grid rows; only the controls change.
                SetGUI_EditMode()
            ElseIf (mode = 2) Then
                ' Read-only mode reloads the product value list before locking the controls; mode
                ' 1 does not reload it.
                Me.LoadProductsValueList()

                SetGUI_ReadOnlyMode()
            End If

            SetDataGridAppearence()

            ' Totals are recalculated after every mode change; in mode 2 Check_DOC_MV_Type keeps
            ' the stored movement type and only refreshes its label.
            Me.Recalculate()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Locks the header fields, shows pan4 by narrowing the split container to leave room for it,
    ''' and swaps Save/Cancel for Edit/Close.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        Dim status As Boolean = False
        Me.ActiveControl = btnClose

        CancelToolStripMenuItem.Enabled = status

        SplitContainer1.Size = New Size((panMain.Width - pan4.Width - 5), panMain.Height)
        pan4.Visible = True

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True


        SET_GUI_FORM_CALENDAR_COMBO(dtDatePlanedEnd, status)
        SET_GUI_FORM_CALENDAR_COMBO(dtOrderDate, status)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateFinished, status)

        SET_GUI_NUMERIC_EDITOR(nePRINT_NUM, status, False, 0)

        SET_GUI_TEXTBOX(txtDescription, status, False, False)
        SET_GUI_TEXTBOX(txtNaziv, status, False, False)
        SET_GUI_TEXTBOX(txtMail, status, False, False)
        SET_GUI_TEXTBOX(txtPartnerNarudzbaBroj, status, False, False)


        ' The picker buttons are hidden, so the labels beside them take the full lblSO_LABELA
        ' width below.
        btnListComp.Visible = False
        btnListContacts.Visible = False
        btnListUsers.Visible = False
        btnListStatusi.Visible = False
        btnListValute.Visible = False
        btnListProfCent.Visible = False
        ' The exchange-rate editor gets the same arguments in both modes, so its state does not
        ' follow the mode.
        SET_GUI_NUMERIC_EDITOR(neVALUTA_TECAJ, False, True, 6)

        Me.lblValuta.Width = CInt(neVALUTA_TECAJ.Width)

        Me.lblStatus.Width = lblSO_LABELA.Width
        Me.lblSNV_PROF_CENT.Width = lblSO_LABELA.Width
        Me.lblUserResponsable.Width = lblSO_LABELA.Width
        Me.lblCompany.Width = lblSO_LABELA.Width
        Me.lblContact.Width = lblSO_LABELA.Width

        ' The currency flag is shown as a label here and as a checkbox in edit mode.
        Me.lblIS_VALUTA.Visible = True
        Me.cbIS_VALUTA.Visible = False

        SET_GUI_COMBO(Me.cmbPoslProc, status, False)


    End Sub

    ''' <summary>
    ''' Mirror of SetGUI_ReadOnlyMode: enables the header fields, hides pan4 so the split container
    ''' fills panMain, and shows Save/Cancel together with the picker buttons.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        Dim status As Boolean = True
        Me.ActiveControl = txtNaziv

        ' Ends any cell edit in progress before the layout changes.
        grdStavke.PerformAction(UltraGridAction.ExitEditMode)

        CancelToolStripMenuItem.Enabled = True

        SplitContainer1.Size = panMain.Size
        pan4.Visible = False

        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False

        SET_GUI_FORM_CALENDAR_COMBO(dtDatePlanedEnd, status)
        SET_GUI_FORM_CALENDAR_COMBO(dtOrderDate, status)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateFinished, status)

        SET_GUI_NUMERIC_EDITOR(nePRINT_NUM, status, False, 0)

        SET_GUI_TEXTBOX(txtDescription, status, False, False)
        SET_GUI_TEXTBOX(txtNaziv, status, False, False)

        SET_GUI_TEXTBOX(txtPartnerNarudzbaBroj, status, False, False)
        SET_GUI_TEXTBOX(txtMail, status, False, False)


        btnListComp.Visible = True
        btnListContacts.Visible = True
        btnListUsers.Visible = True
        btnListStatusi.Visible = True
        btnListValute.Visible = True
        btnListProfCent.Visible = True

        SET_GUI_NUMERIC_EDITOR(neVALUTA_TECAJ, False, True, 6)

        ' Labels are narrowed by the picker button width plus a 5-pixel gap so each button fits
        ' beside its label; a 200-wide lblSO_LABELA and a 25-wide button give 170.
        Me.lblValuta.Width = CInt(neVALUTA_TECAJ.Width) - btnListValute.Width - 5

        Me.lblStatus.Width = lblSO_LABELA.Width - btnListComp.Width - 5
        Me.lblSNV_PROF_CENT.Width = lblSO_LABELA.Width - btnListComp.Width - 5
        Me.lblUserResponsable.Width = lblSO_LABELA.Width - btnListComp.Width - 5
        Me.lblCompany.Width = lblSO_LABELA.Width - btnListComp.Width - 5
        Me.lblContact.Width = lblSO_LABELA.Width - btnListComp.Width - 5

        Me.lblIS_VALUTA.Visible = False
        Me.cbIS_VALUTA.Visible = True


        SET_GUI_COMBO(Me.cmbPoslProc, status, False)

    End Sub

    ''' <summary>
    ''' Any margin line forces type 3 and the retail calculation; otherwise type 2 runs retail, type
    ''' 1 wholesale, and any other value goes to Check_DOC_MV_Type to choose one.
    ''' </summary>
    Public Sub Recalculate()
        Try
            ' This flag holds the result of the previous calculation, set when a line had
            ' HAVE_PP_MARZA.
            If m_IS_PP_MARZA Then
                m_SellerOrder.MV_TYPE_ID = 3
                Recalculate_MP()
            Else
                If m_SellerOrder.MV_TYPE_ID = 2 Then
                    m_SellerOrder.MV_TYPE_ID = 2
                    Recalculate_MP()
                ElseIf m_SellerOrder.MV_TYPE_ID = 1 Then
                    m_SellerOrder.MV_TYPE_ID = 1
                    Recalculate_VP()
                Else
                    Check_DOC_MV_Type()
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Decides the movement type from the margin flag, whether a company is set, a database setting
    ''' and licence flags, and reruns a calculation only when the type actually changes. That check
    ''' ends the mutual recursion: both calculations call back here, and the second pass finds the
    ''' type already set and only updates the label.
    ''' </summary>
    Public Sub Check_DOC_MV_Type()
        Try
            If m_mode <> 2 Then
                If m_IS_PP_MARZA Then
                    If m_SellerOrder.MV_TYPE_ID <> 3 Then
                        m_SellerOrder.MV_TYPE_ID = 3
                        Recalculate_MP()
                    End If
                Else
                    If m_SellerOrder.COMPANY_ID > 0 Then 'Ako postoji tvrtka mora postojati i mv_type
                        ' With a company, retail is used only when FIN_NO_VP_IN_MP is on and the
                        ' Prodaja licence is not registered; otherwise wholesale.
                        If (G_Postavke_DB.FIN_NO_VP_IN_MP And Not G_LicenceStruct.IS_Prodaja_Registered) Then
                            If m_SellerOrder.MV_TYPE_ID <> 2 Then
                                m_SellerOrder.MV_TYPE_ID = 2
                                Recalculate_MP()
                            End If
                        Else
                            If m_SellerOrder.MV_TYPE_ID <> 1 Then
                                m_SellerOrder.MV_TYPE_ID = 1
                                Recalculate_VP()
                            End If
                        End If
                    Else
                        ' Without a company, retail is chosen when the Maloprodaja licence is
                        ' registered, wholesale otherwise.
                        If G_LicenceStruct.IS_Maloprodaja_Registered Then
                            If m_SellerOrder.MV_TYPE_ID <> 2 Then
                                m_SellerOrder.MV_TYPE_ID = 2
                                Recalculate_MP()
                            End If
                        Else
                            If m_SellerOrder.MV_TYPE_ID <> 1 Then
                                m_SellerOrder.MV_TYPE_ID = 1
                                Recalculate_VP()
                            End If
                        End If

                    End If
                End If
            End If

            ' Types other than 1, 2 and 3 leave the label unchanged.
            If m_SellerOrder.MV_TYPE_ID = 2 Then
                lbl_DOC_MV_Type.Text = "-M-"
            ElseIf m_SellerOrder.MV_TYPE_ID = 1 Then
                lbl_DOC_MV_Type.Text = "-V-"
            ElseIf m_SellerOrder.MV_TYPE_ID = 3 Then
                lbl_DOC_MV_Type.Text = "-MARŽA-"
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Retail calculation: line prices include taxes, so VAT (PDV) and PNP are extracted from each
    ''' gross line amount and the net total is derived by subtraction.
    ''' </summary>
    Public Sub Recalculate_MP()
        Try
            btnArticleList.Focus()
            dTotal = 0
            dPDV = 0
            dPNP = 0
            dPN = 0
            m_IS_PP_MARZA = False

            Dim i As Integer

            Dim nPC_MP As Double = 0

            ' Commits pending grid edits so the loop reads current values; rows flagged DELETED
            ' are skipped.
            grdStavke.UpdateData()
            Dim nArtPn As Double
            For i = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then
                    nArtPn = GetValue(grdStavke.Rows(i), "ART_PN")
                    ' The gross total sums discounted price times quantity, each line rounded to 2
                    ' decimals.
                    dTotal += RoundDecimal(GetValue(grdStavke.Rows(i), "MPC_RABAT") * GetValue(grdStavke.Rows(i), "QUANTITY"), 2)

                    'PP marža
                    If GetValue(grdStavke.Rows(i), "HAVE_PP_MARZA") Then
                        ' The flag is cleared above and set again while a margin line remains.
                        m_IS_PP_MARZA = True
                        If GetValue(grdStavke.Rows(i), "MPC_RABAT") > GetValue(grdStavke.Rows(i), "PP_MARZA_NABAVNA_CIJENA") + nArtPn Then
                            ' Under the margin scheme VAT applies only to the margin, with no
                            ' consumption tax. Example: qty 1, price 200, purchase 100, deposit 0,
                            ' VAT 25 gives 100 * 25 / 125 = 20. A sale at or below purchase price plus the
                            ' deposit adds no VAT.
                            dPDV += RoundDecimal((RoundDecimal(GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC_RABAT") - GetValue(grdStavke.Rows(i), "PP_MARZA_NABAVNA_CIJENA") - nArtPn), 2) * GetValue(grdStavke.Rows(i), "PDV")) / (GetValue(grdStavke.Rows(i), "PDV") + 100), 2)
                        End If
                    Else
                        ' The gross amount less deposit holds VAT and PNP together, so each tax is
                        ' its share of 100 + PDV + PNP. Example: qty 1, price 128, deposit 0, PDV
                        ' 25, PNP 3 gives VAT 128 * 25 / 128 = 25 and PNP 128 * 3 / 128 = 3.
                        dPDV += RoundDecimal((RoundDecimal(GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC_RABAT") - nArtPn), 2) * GetValue(grdStavke.Rows(i), "PDV")) / (GetValue(grdStavke.Rows(i), "PDV") + GetValue(grdStavke.Rows(i), "PNP") + 100), 2)
                        dPNP += RoundDecimal((RoundDecimal(GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC_RABAT") - nArtPn), 2) * GetValue(grdStavke.Rows(i), "PNP")) / (GetValue(grdStavke.Rows(i), "PDV") + GetValue(grdStavke.Rows(i), "PNP") + 100), 2)
                    End If

                    nPC_MP += GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC") - GetValue(grdStavke.Rows(i), "MPC_RABAT"))

                    ' Deposits are summed for every non-deleted line, margin lines included.
                    dPN += (nArtPn * GetValue(grdStavke.Rows(i), "QUANTITY"))

                End If
            Next

            dPDV = RoundDecimal(dPDV, 2)
            dPNP = RoundDecimal(dPNP, 2)
            dTotal = RoundDecimal(dTotal, 2)
            ' dTotal_MPC keeps the gross total and dTotal becomes net of VAT, PNP and deposits;
            ' continuing the example, 128 - 25 - 3 - 0 = 100.
            dTotal_MPC = dTotal
            dTotal = dTotal - dPDV - dPNP - dPN
            nPC_MP = RoundDecimal(nPC_MP, 2)

            ' The deposit panel appears only when the deposit sum is non-zero.
            If dPN <> 0 Then
                Me.lblPovratnaNaknada.Text = DoubleToString(dPN)
                panPN.Visible = True
            Else
                panPN.Visible = False
            End If

            ' May switch the type and rerun a calculation, for example wholesale when no margin
            ' line remains and the rules pick type 1.
            Check_DOC_MV_Type()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Wholesale calculation: line TOTAL values are net, so taxes are added on top and the gross
    ''' total is derived by addition.
    ''' </summary>
    Public Sub Recalculate_VP()
        Try
            grdStavke.UpdateData()


            btnArticleList.Focus()
            dTotal = 0
            dPDV = 0
            dPNP = 0
            dPN = 0

            Dim i As Integer
            ' Unlike the retail pass, this loops over the bound data table rather than the grid
            ' rows, after UpdateData.
            For i = 0 To m_dtDataSource.Rows.Count - 1
                If Not GetValue(m_dtDataSource.Rows(i), "DELETED") Then
                    'PP marža
                    If GetValue(m_dtDataSource.Rows(i), "HAVE_PP_MARZA") Then
                        ' This method sets the flag but never clears it, so outside mode 2 a
                        ' margin line makes Check_DOC_MV_Type switch to type 3 and run the retail
                        ' pass, which clears and recomputes it.
                        m_IS_PP_MARZA = True
                        If GetValue(m_dtDataSource.Rows(i), "MPC_RABAT") > GetValue(m_dtDataSource.Rows(i), "PP_MARZA_NABAVNA_CIJENA") + GetValue(m_dtDataSource.Rows(i), "ART_PN") Then
                            ' Margin lines add only the VAT on their margin, as in the retail
                            ' pass, and add nothing to dTotal, dPNP or dPN.
                            dPDV += RoundDecimal((RoundDecimal(GetValue(m_dtDataSource.Rows(i), "QUANTITY") * (GetValue(m_dtDataSource.Rows(i), "MPC_RABAT") - GetValue(m_dtDataSource.Rows(i), "PP_MARZA_NABAVNA_CIJENA") - GetValue(m_dtDataSource.Rows(i), "ART_PN")), 2) * GetValue(m_dtDataSource.Rows(i), "PDV")) / (GetValue(m_dtDataSource.Rows(i), "PDV") + 100), 2)
                        End If
                    Else

                        dTotal += GetValue(m_dtDataSource.Rows(i), "TOTAL")

                        ' Taxes are percentages of the net line total and are rounded once after
                        ' the loop, not per line; TOTAL 100 with PDV 25 and PNP 3 gives 25 and 3.
                        dPDV += GetValue(m_dtDataSource.Rows(i), "TOTAL") * GetValue(m_dtDataSource.Rows(i), "PDV") / 100
                        dPNP += GetValue(m_dtDataSource.Rows(i), "TOTAL") * GetValue(m_dtDataSource.Rows(i), "PNP") / 100
                        dPN += (GetValue(m_dtDataSource.Rows(i), "ART_PN") * GetValue(m_dtDataSource.Rows(i), "QUANTITY"))
                    End If
                End If

            Next

            dTotal = RoundDecimal(dTotal, 2)
            dPDV = RoundDecimal(dPDV, 2)
            dPNP = RoundDecimal(dPNP, 2)
            ' Gross is net plus both taxes plus deposits; with 2 units at a 0.5 deposit the
            ' example gives 100 + 25 + 3 + 1 = 129.
            dTotal_MPC = dTotal + dPDV + dPNP + dPN

            ' As in the retail pass, this may change the type and rerun a calculation.
            Check_DOC_MV_Type()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
