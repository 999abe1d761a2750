' Switches the bill form between a read-only layout and an edit layout, and recomputes the bill
' totals from the item grid. SetGUI_ReadOnlyMode and SetGUI_EditMode lock or unlock fields, show
' or hide picker buttons, and resize labels so that a label plus its button fills the width of a
' reference label. Recalculate_Bill routes on m_Bill.BILL_TYPE_ID to Recalculate_Bill_MP or
' Recalculate_Bill_VP, then updates btnPrijenos and the payment methods. Recalculate_Bill_MP sums
' the grid rows into the form-level totals and ends by calling CheckBillType. When m_mode is 3,
' CheckBillType may change the bill type and call Recalculate_Bill again, so the two call each
' other.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.Mod_Main


Partial Public Class frm_FIN_Bill_MP
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Locks every text box, date combo and combo touched here, and hides every picker button,
    ''' leaving only btnEdit and btnClose to act on the bill.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()

        '1) buttons
        CancelToolStripMenuItem.Enabled = False

        ' pan4 is shown in this mode, so the split container gives up pan4's width plus a 5-pixel
        ' gap; edit mode fills panMain and hides pan4 again.
        SplitContainer1.Size = New System.Drawing.Size(panMain.Width - pan4.Width - 5, panMain.Height)

        pan4.Visible = True

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True

        SET_GUI_TEXTBOX(txtDescription, False, False, False)
        SET_GUI_TEXTBOX(txtParagon, False, False, False)
        SET_GUI_TEXTBOX(txtPartnerNarudzbaBroj, False, False, False)
        btnListPoslovnice.Visible = False

        SET_GUI_TEXTBOX(txtGLN, False, False, False)
        SET_GUI_TEXTBOX(txtUGOVOR, False, False, False)
        SET_GUI_TEXTBOX(txtPROJEKT, False, False, False)
        SET_GUI_TEXTBOX(txtOtpremnica, False, False, False)

        '2) datumi
        SET_GUI_FORM_CALENDAR_COMBO(dtDateDelivered, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateValuta, False)

        '3) liste
        btnListComp.Visible = False
        btnListContacts.Visible = False
        btnListUsers.Visible = False
        btnListPaymentType.Visible = False
        btnMembershipCard.Visible = False
        btnListaSkladista.Visible = False
        btnListSO.Visible = False
        btnSNList.Visible = False
        btnListProfitniCentri.Visible = False
        btnAvansList.Visible = False


        '4) puni naslovi
        lblMembershipCard.Width = lblPonuda.Width
        ' With every picker hidden, each label goes back to the full width of its reference label
        ' (lblBROJ_RACUNA, lblRezervacija or lblPonuda).
        lblPaymentType.Width = lblBROJ_RACUNA.Width
        lblUserFactured.Width = lblBROJ_RACUNA.Width
        lblCompany.Width = lblBROJ_RACUNA.Width
        lblContact.Width = lblBROJ_RACUNA.Width
        lblSkladiste.Width = lblBROJ_RACUNA.Width
        lblServisniNalog.Width = lblRezervacija.Width
        lblSellerOrder.Width = lblRezervacija.Width
        lblProfitniCentar.Width = lblRezervacija.Width

        SET_GUI_LABEL_VALUE(lblPaymentType, False)
        SET_GUI_COMBO(cmbPoslProc, False, False)

    End Sub


    Public Sub SetGUI_EditMode()

        ' Commits any pending row edit in grdStavke before the layout changes.
        grdStavke.PerformAction(UltraGridAction.CommitRow)

        '1) buttons
        CancelToolStripMenuItem.Enabled = True

        SplitContainer1.Size = panMain.Size

        pan4.Visible = False

        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False

        SET_GUI_TEXTBOX(txtDescription, True, False, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateDelivered, True)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateValuta, True)


        '2) datumi
        If m_mode = 3 Then
            ' When m_mode is 3, this locks dtDateDocument and shows the payment, warehouse and
            ' advance pickers, but the IS_FISKAL1 check further down runs later and sets
            ' dtDateDocument's final state.
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
            btnListPaymentType.Visible = True
            btnListaSkladista.Visible = True
            btnAvansList.Visible = True
            ' A shown button takes its width plus 5 pixels from the label. For example, with
            ' lblBROJ_RACUNA at 200 and the button at 25, the label becomes 170.
            lblPaymentType.Width = lblBROJ_RACUNA.Width - btnListaSkladista.Width - 5
            lblSkladiste.Width = lblBROJ_RACUNA.Width - btnListaSkladista.Width - 5
        Else
            '2) datumi
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, True)
            btnListPaymentType.Visible = False
            btnListaSkladista.Visible = False
            lblSkladiste.Width = lblBROJ_RACUNA.Width
            lblPaymentType.Width = lblBROJ_RACUNA.Width
            btnAvansList.Visible = False
        End If

        ' These pickers are shown for every bill, but btnListComp and lblCompany are set again in
        ' the fiscal branch below, which wins because it runs later.
        btnListComp.Visible = True
        btnListContacts.Visible = True
        btnListSO.Visible = True
        btnSNList.Visible = True
        btnListProfitniCentri.Visible = True

        lblCompany.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5
        lblContact.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5
        lblServisniNalog.Width = lblRezervacija.Width - btnListComp.Width - 5
        lblSellerOrder.Width = lblRezervacija.Width - btnListComp.Width - 5
        lblProfitniCentar.Width = lblRezervacija.Width - btnListComp.Width - 5


        ' The membership card picker appears only when the licence registers that feature;
        ' otherwise its label keeps lblPonuda's full width.
        If G_LicenceStruct.IS_Clanarine_Registered Then
            btnMembershipCard.Visible = True
            lblMembershipCard.Width = lblPonuda.Width - btnListComp.Width - 5
        Else
            btnMembershipCard.Visible = False
            lblMembershipCard.Width = lblPonuda.Width
        End If


        ' A bill for which IS_FISKAL1 or IS_FISKAL2_ERN returns true cannot change its invoicing
        ' user, company or txtParagon.
        If m_Bill.IS_FISKAL1() Or m_Bill.IS_FISKAL2_ERN() Then
            btnListUsers.Visible = False
            lblUserFactured.Width = lblBROJ_RACUNA.Width
            btnListComp.Visible = False
            lblCompany.Width = lblBROJ_RACUNA.Width


            SET_GUI_TEXTBOX(txtParagon, False, False, False)

        Else
            btnListUsers.Visible = True
            ' In this branch the widths are cut by btnListaSkladista's width, not btnListComp's,
            ' so these two labels follow that button's size.
            lblUserFactured.Width = lblBROJ_RACUNA.Width - btnListaSkladista.Width - 5

            btnListComp.Visible = True
            lblCompany.Width = lblBROJ_RACUNA.Width - btnListaSkladista.Width - 5

            SET_GUI_TEXTBOX(txtParagon, True, False, False)
        End If

        ' This decides dtDateDocument's final state from IS_FISKAL1 alone and overrides the m_mode
        ' setting above.
        If m_Bill.IS_FISKAL1() = True Then
            With Me
                '4X) datumi
                SET_GUI_FORM_CALENDAR_COMBO(.dtDateDocument, False) 'lock for Fiskal:)
            End With
        Else
            With Me
                '4X) datumi
                SET_GUI_FORM_CALENDAR_COMBO(.dtDateDocument, True)
            End With
        End If

        '5) puni naslovi
        SET_GUI_LABEL_VALUE(lblPaymentType, False)
        SET_GUI_TEXTBOX(txtPartnerNarudzbaBroj, True, False, False)
        SET_GUI_COMBO(cmbPoslProc, True, False)

        btnListPoslovnice.Visible = True

        SET_GUI_TEXTBOX(txtGLN, True, False, False)
        SET_GUI_TEXTBOX(txtUGOVOR, True, False, False)
        SET_GUI_TEXTBOX(txtPROJEKT, True, False, False)
        SET_GUI_TEXTBOX(txtOtpremnica, True, False, False)
    End Sub

    ''' <summary>
    ''' Only a bill in mode 3 can have its type changed here. Each change triggers a full
    ''' recalculation before the type label and btn_eRacun are refreshed.
    ''' </summary>
    Public Sub CheckBillType()
        Try
            If m_mode = 3 Then 'novi dokument MP
                ' A bill with a company and no margin rows becomes type 11, unless FIN_NO_VP_IN_MP
                ' forces it to type 7. Type 8 is never changed by this check.
                If m_Bill.COMPANY_ID > 0 And Not (m_Bill.BL_IS_PP_MARZA) Then
                    If G_Postavke_DB.FIN_NO_VP_IN_MP = True Then 'ukinuti VP i prebaciti sve u MP
                        If m_Bill.BILL_TYPE_ID = 11 Then
                            m_Bill.BILL_TYPE_ID = 7
                            Recalculate_Bill()
                        End If
                    Else
                        If m_Bill.BILL_TYPE_ID = 7 Then
                            m_Bill.BILL_TYPE_ID = 11
                            Recalculate_Bill()
                        End If
                    End If
                Else
                    ' A bill with no company, or one holding margin rows, is moved from 11 back to
                    ' 7.
                    If m_Bill.BILL_TYPE_ID = 11 Then
                        m_Bill.BILL_TYPE_ID = 7
                        Recalculate_Bill()
                    End If
                End If

            End If

            ' Types 7 and 8 show "-M-" and allow btn_eRacun only when the bill holds margin rows.
            ' Type 11 always allows it. Any other type leaves the label and button unchanged.
            If (m_Bill.BILL_TYPE_ID = 7) Or (m_Bill.BILL_TYPE_ID = 8) Then
                lblBillType.Text = "-M-"
                If m_Bill.BL_IS_PP_MARZA Then
                    btn_eRacun.Visible = True
                Else
                    btn_eRacun.Visible = False
                End If
            ElseIf m_Bill.BILL_TYPE_ID = 11 Then
                lblBillType.Text = "-V-"
                btn_eRacun.Visible = True
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Recalculate_Bill is the entry point after any change to type or rows. It also decides
    ''' whether btnPrijenos is visible and always ends by calling SetNacinePlacanja.
    ''' </summary>
    Public Sub Recalculate_Bill()
        Try

            ' A bill with the margin flag set takes the MP path even when its type is 11.
            If m_Bill.BILL_TYPE_ID = 7 Or m_Bill.BILL_TYPE_ID = 8 Or m_Bill.BL_IS_PP_MARZA Then
                Recalculate_Bill_MP()
            ElseIf m_Bill.BILL_TYPE_ID = 11 Then
                Recalculate_Bill_VP()
            Else
                ' An unknown type is forced to 7 after the "?" message. The recursive call then
                ' takes the MP branch, so it recurses only once.
                m_Bill.BILL_TYPE_ID = 7
                SHOW_EXCEPTION_MESSAGE("?")
                Recalculate_Bill()
            End If


            ' btnPrijenos is shown only for type 11 with FIN_MP_HAVE_PRIJENOS_VP enabled.
            If m_Bill.BILL_TYPE_ID = 11 And G_Postavke_LOCAL.FIN_MP_HAVE_PRIJENOS_VP Then
                btnPrijenos.Visible = True
            Else
                btnPrijenos.Visible = False
            End If

            SetNacinePlacanja()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The margin flag is rebuilt from the rows each time, so removing the last margin row clears
    ''' it.
    ''' </summary>
    Public Sub Recalculate_Bill_MP()

        Try


            ' Type and margin flag are reset here and the margin flag is re-derived from the rows;
            ' a type 8 bill keeps its type.
            If m_Bill.BILL_TYPE_ID <> 8 Then m_Bill.BILL_TYPE_ID = 7
            m_Bill.BL_IS_PP_MARZA = False

            lblTotal.Focus() 'to commit data in grid

            dTotal = 0  'bez rabata ali sa pdv-om i pnp i pnpz
            dPDV = 0
            dPN = 0
            dPNP = 0

            Dim IntCnt As Integer
            Dim dZPrice As Double = 0

            'v exc+Pdv za obracun pp marze
            grdStavke.UpdateData()
            ' Rows whose DELETED value is true are skipped entirely and add nothing to any total.
            For IntCnt = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(IntCnt), "DELETED") Then
                    Dim dPn_Marza As Double = GetValue(grdStavke.Rows(IntCnt), "ART_PN")
                    ' Each row's TOTAL_MPC is rounded to 2 decimals before it is added, so dTotal
                    ' is a sum of rounded row totals.
                    dTotal = dTotal + RoundDecimal(GetValue(grdStavke.Rows(IntCnt), "TOTAL_MPC"), 2)
                    If GetValue(grdStavke.Rows(IntCnt), "HAVE_PP_MARZA") Then 'if True 
                        m_Bill.BL_IS_PP_MARZA = True
                        If GetValue(grdStavke.Rows(IntCnt), "MPC_RABAT") > GetValue(grdStavke.Rows(IntCnt), "PP_MARZA_NABAVNA_CIJENA") + GetValue(grdStavke.Rows(IntCnt), "ART_PN") Then
                            ' Margin-scheme VAT is charged only on the margin above purchase price
                            ' and deposit, and only when the discounted price exceeds the purchase
                            ' price plus the deposit. Example: qty 2, MPC_RABAT 150, purchase 100, ART_PN 0, PDV 25
                            ' gives 2*50*25/125 = 20.00.
                            dPDV = dPDV + RoundDecimal((((GetValue(grdStavke.Rows(IntCnt), "QUANTITY") * (GetValue(grdStavke.Rows(IntCnt), "MPC_RABAT") - GetValue(grdStavke.Rows(IntCnt), "PP_MARZA_NABAVNA_CIJENA") - GetValue(grdStavke.Rows(IntCnt), "ART_PN"))) * GetValue(grdStavke.Rows(IntCnt), "PDV")) / (GetValue(grdStavke.Rows(IntCnt), "PDV") + 100)), 2)
                        End If
                    Else
                        ' PDV and PNP split the price after the deposit between them. For example,
                        ' with qty 1, MPC_RABAT 128, ART_PN 0, PDV 25 and PNP 3, PDV is 128*25/128
                        ' = 25.00 and PNP is 128*3/128 = 3.00.
                        dPDV = dPDV + RoundDecimal((((GetValue(grdStavke.Rows(IntCnt), "QUANTITY") * (GetValue(grdStavke.Rows(IntCnt), "MPC_RABAT") - GetValue(grdStavke.Rows(IntCnt), "ART_PN"))) * GetValue(grdStavke.Rows(IntCnt), "PDV")) / (GetValue(grdStavke.Rows(IntCnt), "PDV") + GetValue(grdStavke.Rows(IntCnt), "PNP") + 100)), 2)
                        dPNP = dPNP + RoundDecimal((((GetValue(grdStavke.Rows(IntCnt), "QUANTITY") * (GetValue(grdStavke.Rows(IntCnt), "MPC_RABAT") - GetValue(grdStavke.Rows(IntCnt), "ART_PN"))) * GetValue(grdStavke.Rows(IntCnt), "PNP")) / (GetValue(grdStavke.Rows(IntCnt), "PDV") + GetValue(grdStavke.Rows(IntCnt), "PNP") + 100)), 2)
                    End If
                    dZPrice = dZPrice + GetValue(grdStavke.Rows(IntCnt), "QUANTITY") * (GetValue(grdStavke.Rows(IntCnt), "MPC") - GetValue(grdStavke.Rows(IntCnt), "MPC_RABAT"))
                    ' dPN adds ART_PN times quantity for every row, margin rows included. For
                    ' example, qty 3 with ART_PN 0.50 adds 1.50.
                    dPN = dPN + dPn_Marza * GetValue(grdStavke.Rows(IntCnt), "QUANTITY")
                End If
            Next

            dAvans = 0
            dAvans_PDV = 0

            ' dAvans and dAvans_PDV are summed from m_Bill.dtAVANSI only when that table exists.
            If IsNothing(m_Bill.dtAVANSI) = False Then
                For IntCnt = 0 To m_Bill.dtAVANSI.Rows.Count - 1
                    dAvans = dAvans + GetValue(m_Bill.dtAVANSI.Rows(IntCnt), "BAV_PRICE")
                    dAvans_PDV = dAvans_PDV + GetValue(m_Bill.dtAVANSI.Rows(IntCnt), "BAV_PDV")
                Next
            End If

            ' The per-row values were already rounded, but adding doubles can leave float residue,
            ' so each sum is rounded to 2 decimals again.
            dPDV = RoundDecimal(dPDV, 2)
            dPNP = RoundDecimal(dPNP, 2)
            dTotal = RoundDecimal(dTotal, 2)
            dTotal = dTotal + RoundDecimal(m_Bill.PP_IZNOS, 2)
            dZPrice = RoundDecimal(dZPrice, 2)

            ' The shown total is the rows plus PP_IZNOS, less advances. For example, rows of
            ' 100.00 and 50.00 with PP_IZNOS 10 give 160.00, and an advance of 60 leaves 100.00.
            lblTotal.Text = DoubleToString(dTotal - dAvans)
            lblPDV.Text = DoubleToString(dPDV)

            GridSettingsColumns(grdStavke, "PRICE", "VPC", 50, 6, Infragistics.Win.HAlign.Left, "#,##0.00", False, False, 0, False, False, False, False)

            If Not m_Bill.PP_IZNOS = 0 Then
                lblPP.Text = DoubleToString(m_Bill.PP_IZNOS)
                panPP.Visible = True
            Else
                panPP.Visible = False
            End If

            If Not dAvans = 0 Then
                lblAvans.Text = DoubleToString(dAvans)
                panAvans.Visible = True
            Else
                panAvans.Visible = False
                ' When the advances sum to zero, m_Bill.dtAVANSI is replaced by an empty
                ' DataTable, which drops its rows.
                m_Bill.dtAVANSI = New DataTable
            End If


            If Not dPN = 0 Then
                lblPovratnaNaknada.Text = DoubleToString(dPN)
                panPN.Visible = True
            Else
                panPN.Visible = False
            End If

            ' CheckBillType runs after the totals, so a type switch in mode 3 starts a second
            ' recalculation through Recalculate_Bill.
            CheckBillType()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub

End Class
