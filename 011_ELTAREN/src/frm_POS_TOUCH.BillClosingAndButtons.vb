' Closes the bill that is open on the touch POS form and handles the toolbar buttons that edit it.
' StartOption_ZAKLJUCIVANJE_RACUNA commits the grid and runs SetData. It then checks stock and
' margin through frm_FIN_RUC and VAT against the company settings, and saves and fiscalizes
' through InsertAndFiskalBill. After that it prints, can open the drawer, can offer cash return
' and eRačun, and finally calls ClearData. The other handlers change the shared m_Bill and the
' grdStavke rows (contact, company, membership, note, discounts, PP, loyalty points added as an
' article line through AddArticle). G_LAST_BILL_ID is set after a successful close and read by the
' last-bill button.
Imports DRATATO.TELRAVO_COMMON_MOD
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Language

Imports System.Data.SqlClient
Imports DRATATO.TELRAVO_Common
Imports DRATATO.GlobalValidation
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Reporting.WinForms
Partial Public Class frm_POS_TOUCH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each early Exit Sub leaves the bill unsaved and the items on screen for correction; only
    ''' after a successful InsertAndFiskalBill does the method print and call ClearData.
    ''' </summary>
    Public Sub StartOption_ZAKLJUCIVANJE_RACUNA()
        Try
            ' A closed year blocks the close before the grid or the bill is touched.
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, _
                              "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Commits the row being edited so that SetData sees the value still being typed in a
            ' cell.
            grdStavke.PerformAction(UltraGridAction.CommitRow)
            If SetData() = False Then Exit Sub
            ' The stock and margin check runs only when at least one of the three settings is on;
            ' otherwise closing goes straight to the VAT check.
            If G_Postavke_LOCAL.ALERT_MIN_KOLICINA = True Or G_Postavke_LOCAL.ALERT_NEGATIVNA_MARZA = True Or G_Postavke_LOCAL.MP_STOP_MIN_KOLICINA = True Then
                Using frm As New frm_FIN_RUC(m_Bill, True, False, True)
                If frm.m_IS_COUNT_OK = False Or frm.m_IS_MARZA_OK = False Then
                    ' Branch order matters: the hard stop for insufficient stock wins over every
                    ' prompt. When both flags fail, the combined question is asked whatever the
                    ' alert settings are. The stock-only and margin-only questions each need their
                    ' own alert setting. A failed flag whose setting is off lets closing continue
                    ' silently.
                    If frm.m_IS_COUNT_OK = False And G_Postavke_LOCAL.MP_STOP_MIN_KOLICINA = True Then
                        MessageBox.Show("Postoje artikli s nedovoljnim stanjem na skladištu!" & Chr(13) & Chr(10) & "Prilagodite količine na računu onima na skladistu!", "Info", MessageBoxButtons.OK)
                        Exit Sub
                    ElseIf frm.m_IS_COUNT_OK = False And frm.m_IS_MARZA_OK = False Then
                        If MessageBox.Show("Postoje artikli s nedovoljnim stanjem i negativnom zaračunatom maržom na skladištu!" & Chr(13) & Chr(10) & " Želite li nastaviti s zaključivanjem računa?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
                    ElseIf frm.m_IS_COUNT_OK = False And G_Postavke_LOCAL.ALERT_MIN_KOLICINA = True Then
                        If MessageBox.Show("Postoje artikli s nedovoljnim stanjem na skladištu!" & Chr(13) & Chr(10) & " Želite li nastaviti s zaključivanjem računa?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
                    ElseIf frm.m_IS_MARZA_OK = False And G_Postavke_LOCAL.ALERT_NEGATIVNA_MARZA = True Then
                        If MessageBox.Show("Postoje artikli s negativnom zaračunatom maržom na skladištu!" & Chr(13) & Chr(10) & " Želite li nastaviti s zaključivanjem računa?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
                    End If
                End If
                End Using
            End If

            ' A non-zero VAT total on a bill for a company set as outside the VAT system is
            ' refused before anything is saved.
            If G_Postavke_DB.FIN_IS_IN_PDV = False And m_Bill.PDV <> 0 Then
                MessageBox.Show("Postavljeno da firma nije u sustavu pdv-a, a obračunat PDV!!!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The save and fiscalization must succeed before the bill ID is stored for the
            ' last-bill button and before any printing.
            If InsertAndFiskalBill(m_Bill, True) = False Then Exit Sub
            G_LAST_BILL_ID = m_Bill.ID
            ' MP_ISPIS_INDEX chooses the output: 0 renders the bill in the report viewer, 1 sends
            ' it to the POS print form, and any other value prints nothing but still clears the
            ' form below.
            If varConfig_FISKALIZACIJA.MP_ISPIS_INDEX = 0 Then
                m_frmRep = New frm_Report
                Try
                    ' If the report cannot be built or throws, the bill detail view is shown
                    ' instead, so the operator still sees the saved bill.
                    If m_frmRep.FIN_ISPIS_Racun(m_frmRep.rptViewer.LocalReport, m_Bill, False, False, False) Then
                        m_frmRep.ShowDialog()
                    Else
                        ShowBillDetail(m_Bill.ID)
                    End If
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                    ShowBillDetail(m_Bill.ID)
                End Try
                ' Passing Nothing works because btnLadica_Click uses neither argument.
                If varConfig_FISKALIZACIJA.AUTO_LADICA_OPEN Then btnLadica_Click(Nothing, Nothing)

                ' The cash-return dialog is offered only for bills whose fiscal payment sign is
                ' "G".
                If varConfig_FISKALIZACIJA.POVRAT_NOVCA And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "G" Then
                    Dim frm As New frm_FIN_PovratNovca(m_Bill)
                    frm.ShowDialog()
                    frm.Dispose()
                End If
            ElseIf varConfig_FISKALIZACIJA.MP_ISPIS_INDEX = 1 Then
                Dim frm As New frm_PUBLIC_print_POS("ISPIS RAČUNA", m_Bill.Fisk_total)
                frm.StartPrint_KONOBAR_TISAK_RACUNA(m_Bill)
                frm.ShowDialog()
                frm.Dispose()
                If varConfig_FISKALIZACIJA.AUTO_LADICA_OPEN Then btnLadica_Click(Nothing, Nothing)

                If varConfig_FISKALIZACIJA.POVRAT_NOVCA And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "G" Then
                    Dim frmPovrat As New frm_FIN_PovratNovca(m_Bill)
                    frmPovrat.ShowDialog()
                    frmPovrat.Dispose()
                End If
            End If

            ' eRačun is offered only when all hold: the document date is on or after
            ' G_DATE_FISKAL2, a company is set, the payment sign is "T", eRačun is enabled,
            ' BL_FISK2_ID is empty, and BS_ID is not 10, 11 or 16.
            If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" _
            And G_Postavke_DB.FIN_HAVE_ERACUN And m_Bill.BL_FISK2_ID = "" And m_Bill.BS_ID <> 10 And m_Bill.BS_ID <> 11 _
            And m_Bill.BS_ID <> 16 Then
                If MessageBox.Show("Želite li pokrenuti opciju slanja eRačuna?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If m_Bill.Send_E_RACUN(True) = True Then
                    End If
                End If
            End If
            ' Resets the form for the next sale; Refresh and DoEvents repaint the cleared form
            ' before focus returns to txtSearch for scanning.
            ClearData()
            Me.Refresh()
            Application.DoEvents()
            Me.ActiveControl = txtSearch
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_H2_DeleteAll.Click
        Try
            ' Any answer but Yes leaves the items untouched.
            If MessageBox.Show("Jeste li sigurni da želite brisati sve stavke računa?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            ClearData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub CancelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        ' When m_mode is 2 the company is kept. Otherwise the company is cleared only when the
        ' menu was opened on lblCompany.
        If m_mode <> 2 Then
            ' The sender is the clicked item; its Owner is the context menu, whose SourceControl
            ' tells which control was right-clicked.
            Dim tsItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            Dim parent As ContextMenuStrip = DirectCast(tsItem.Owner, ContextMenuStrip)
            If parent.SourceControl.Equals(lblCompany) Then
                m_Bill.COMPANY_ID = 0
                lblCompany.Text = ""
            End If
        End If
    End Sub

    Private Sub UltraButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim frm As New DRATATO.frm_BASE_about("TELRAVO - POS")
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnNapomena_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_H6_Napomena.Click
        Try
            ' The editor starts from the current description. OK writes the edited text to both
            ' m_Bill and the label; cancel changes neither.
            Dim frm As New DRATATO.frm_HELP_EditTxt_ORIG(m_Bill.DESCRIPTION, True, "UNOS NAPOMENE ZA RAČUN", 1250, False, True, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_Bill.DESCRIPTION = frm.CHOSED_VALUE
                Me.lbl_napomena.Text = m_Bill.DESCRIPTION
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnParagon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' OK stores the entered paragon number on the bill; any exception here is swallowed
            ' without a message.
            Dim frm As New DRATATO.frm_HELP_EditTxt_ORIG(m_Bill.Fisk_fis_paragon_broj, False, "UNOS PARAGON BROJA", 500, False, True, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_Bill.Fisk_fis_paragon_broj = frm.CHOSED_VALUE
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnLadica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' The drawer is opened through the main receipt printer configuration.
            Dim pritn As New cls_prt_pos_printer(varConfig_InfoObjPrintMain)
            pritn.PRINT__LADICA()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnMembership_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_H8_Membership.Click
        Try
            ' Without the membership licence nothing on the bill changes.
            If G_LicenceStruct.IS_Clanarine_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' OK with a positive CHOSED_ID takes the membership and its contact. Any other result
            ' clears MEM_ID and MEM_IDENTIFICATION.
            Dim frm As New frm_ITEM_LIST(True, 5, True, 700, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_ID > 0 Then
                    m_Bill.MEM_ID = frm.CHOSED_ID
                    m_Bill.CONTACT_ID = frm.CHOSED_CONTACT_ID
                    lblContact.Text = frm.CHOSED_CONTACT_NAME

                    ' The company is taken from the membership only when it differs from the own
                    ' company in G_Postavke_DB.COMPANY_ID; CheckBillType then re-evaluates the
                    ' bill type for the new company.
                    If Not G_Postavke_DB.COMPANY_ID = frm.CHOSED_COMPANY_ID Then
                        m_Bill.COMPANY_ID = frm.CHOSED_COMPANY_ID
                        lblCompany.Text = frm.CHOSED_COMPANY_NAME
                        CheckBillType()
                    End If
                    ' Runs after MEM_ID is set, because the loyalty lookup is keyed on it.
                    LoyaltyPointsCheck()
                    If grdStavke.Rows.Count > 0 Then
                        Dim i As Integer
                        ' Each row with an article gets that article's MPC4 as its discounted
                        ' price when MPC4 is positive; rows without an article, or whose MPC4 is
                        ' zero, keep their price.
                        For i = 0 To grdStavke.Rows.Count - 1
                            Dim artical_id As Integer = GetValue(grdStavke.Rows(i), "ARTIKAL_ID")
                            If artical_id > 0 Then
                                Dim nArtical As New FIN_Artical(artical_id)
                                If nArtical.MPC4 > 0 Then
                                    grdStavke.Rows(i).Cells("MPC_RABAT").Value = nArtical.MPC4
                                End If
                            End If
                        Next
                    End If
                End If
            Else
                m_Bill.MEM_ID = 0
                m_Bill.MEM_IDENTIFICATION = ""
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Offers loyalty points only when loyalty is enabled, a membership is on the bill and a
    ''' loyalty article is configured. Points are fetched through DB action 441, filtered by the
    ''' membership ID.
    ''' </summary>
    Sub LoyaltyPointsCheck()
        Try
            If G_Postavke_DB.MEM_HAVE_LOYALTY = True Then
                If m_Bill.MEM_ID > 0 And G_Postavke_DB.MEM_LOYALTY_ART_ID > 0 Then
                    Try
                        Dim filter As New DRATATO.BASE_FILTER
                        filter.CLANSKA_ISKAZNICA_ID = m_Bill.MEM_ID
                        Dim frm As New frm_BASE_DB_Get
                        frm.SetAction(441, filter)
                        frm.ShowDialog()
                        If frm.isOK Then
                            Dim frmLoyal As New frm_MEM_LOYALTY_INFO
                            Dim dt As DataTable = frm.ResObj
                            ' An empty result offers nothing and shows no message.
                            If dt.Rows.Count <> 0 Then
                                Dim dPoint_earn As Double = GetValue(dt.Rows(0), "POINTS_EARNED")
                                Dim dPoint_spend As Double = GetValue(dt.Rows(0), "POINTS_SPEND")
                                ' Value is the point sum times the spend ratio, rounded to 2
                                ' places. Example: earned 80 and spend 20 give 100 points; a ratio
                                ' of 0.05 gives 5.00.
                                Dim dPoint_Total As Double = dPoint_earn + dPoint_spend
                                Dim dPoint_Value As Double = Math.Round(dPoint_Total * G_Postavke_DB.MEM_LOYALTY_POINT_SPENT_RATIO, 2)
                                ' Zero or a negative value offers nothing.
                                If dPoint_Value > 0 Then
                                    If MessageBox.Show("Na kartici imate skupljeno " & dPoint_Total.ToString & " bodova tj. " & DoubleToString(dPoint_Value) & G_Postavke_DB.VALUTA & ". " & Chr(13) & Chr(10) & "Želite li iskoristiti bodove?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                        ' Accepting adds the loyalty article through AddArticle,
                                        ' with the computed value as its last argument.
                                        AddArticle(G_Postavke_DB.MEM_LOYALTY_ART_ID, -1, False, dPoint_Value)
                                    End If
                                End If
                            End If
                        Else
                            ' When the fetch fails, its background error message is shown instead.
                            MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        frm.Dispose()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnbtnKontakt_Click(sender As System.Object, e As EventArgs) Handles btn_H4_Kontakt.Click
        Try
            ' The contact list opens for the bill's current company. Only a non-empty contact GUID
            ' updates the bill, and then contact and company are both overwritten, in the bill and
            ' on the labels.
            Dim frm As New DRATATO.frm_BASE_ContactList(m_Bill.COMPANY_ID, m_Bill.COMPANY_NAME, True)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not frm.CHOSED_CONTACT_ID.Equals(Guid.Empty) Then
                    m_Bill.CONTACT_NAME = frm.CHOSED_CONTACT_NAME
                    lblContact.Text = frm.CHOSED_CONTACT_NAME
                    m_Bill.CONTACT_ID = frm.CHOSED_CONTACT_ID
                    m_Bill.COMPANY_NAME = frm.CHOSED_COMPANY_NAME
                    lblCompany.Text = frm.CHOSED_COMPANY_NAME
                    m_Bill.COMPANY_ID = frm.CHOSED_COMPANY_ID
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnBillLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBillList.Click
        Try
            ' With no bill closed in this session (ID 0 or less), the last bill of this payment
            ' device is read from the database and cached in G_LAST_BILL_ID.
            If G_LAST_BILL_ID <= 0 Then
                Dim dal As New DAL_DB_FINANCE(G_ConString)
                G_LAST_BILL_ID = dal.BILLS_GetBy_NU_ID(G_NAPLATNI_UREDJAJ_MP.ID)
            End If
            ShowBillDetail(G_LAST_BILL_ID)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub UltraButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDiscount.Click
        Try
            ' FIN_MP_POPUST_INDEX picks the discount mode: 0 enters a percent, 1 an amount, 2 a
            ' target total. Any other value does nothing.
            If G_Postavke_DB.FIN_MP_POPUST_INDEX = 0 Then
                Dim frm As New DRATATO.frm_HELP_NUMERIC_orig("Unesite % iznosa željenog popusta za sve stavke!", 0, True, 2, False)
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim i As Integer = 0

                    For i = 0 To grdStavke.Rows.Count - 1
                        If grdStavke.Rows.Count > i Then
                            ' The same percent goes into RABAT on every row, replacing each row's
                            ' own discount.
                            grdStavke.Rows(i).Cells("RABAT").Value = frm.CHOSED_VALUE
                        End If
                    Next
                End If
                frm.Dispose()
            ElseIf G_Postavke_DB.FIN_MP_POPUST_INDEX = 1 Then
                Dim frm As New DRATATO.frm_HELP_NUMERIC_orig("Unesite iznos željenog popusta ( " & G_Postavke_DB.BASE_VALUTA_ISO & " )!", dPopust, True, 2, False)
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then


                    Dim popust_prec As Double
                    ' The amount is turned into a percent of the undiscounted total dTotal +
                    ' dPopust. Example: dTotal 90, dPopust 10, amount 20 gives 20 / 100 * 100 =
                    ' 20%.
                    popust_prec = (frm.CHOSED_VALUE) / ((dTotal + dPopust)) * 100
                    popust_prec = Math.Round(popust_prec, 2)

                    Dim i As Integer = 0

                    For i = 0 To grdStavke.Rows.Count - 1
                        If grdStavke.Rows.Count > i Then
                            grdStavke.Rows(i).Cells("RABAT").Value = popust_prec

                        End If
                    Next
                    ' Any gap between the entered amount and dPopust after setting RABAT is
                    ' corrected on a single row: the first row with quantity 1 whose MPC_RABAT
                    ' minus the gap stays below MPC.
                    Dim popravak As Double = Math.Round(frm.CHOSED_VALUE - dPopust, 2)
                    If popravak <> 0 Then
                        For i = 0 To grdStavke.Rows.Count - 1
                            If grdStavke.Rows(i).Cells("QUANTITY").Value = 1 And grdStavke.Rows(i).Cells("MPC_RABAT").Value - popravak < grdStavke.Rows(i).Cells("MPC").Value Then
                                grdStavke.Rows(i).Cells("MPC_RABAT").Value = grdStavke.Rows(i).Cells("MPC_RABAT").Value - popravak
                                Exit For
                            End If
                        Next
                    End If
                    frm.Dispose()
                End If
            ElseIf G_Postavke_DB.FIN_MP_POPUST_INDEX = 2 Then
                Dim frm As New DRATATO.frm_HELP_NUMERIC_orig("Unesite željeni iznos računa ( " & G_Postavke_DB.BASE_VALUTA_ISO & " )!", dTotal, True, 2, False)
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim popust_prec As Double


                    ' A target total becomes a percent of the undiscounted total. Example:
                    ' undiscounted 100, target 85 gives (1 - 85/100) * 100 = 15%.
                    popust_prec = (1 - frm.CHOSED_VALUE / (dPopust + dTotal)) * 100
                    popust_prec = Math.Round(popust_prec, 2)
                    Dim i As Integer = 0

                    For i = 0 To grdStavke.Rows.Count - 1
                        If grdStavke.Rows.Count > i Then
                            grdStavke.Rows(i).Cells("RABAT").Value = popust_prec

                        End If
                    Next
                    ' The rounding gap is target minus dTotal. Each row where MPC_RABAT plus the
                    ' gap stays below MPC gets gap / quantity, rounded to 2 places, added to its
                    ' unit price. Rows with zero quantity are skipped. Example: gap -0.03 on a row
                    ' with quantity 3 lowers the unit price by 0.01.
                    Dim popravak As Double = Math.Round(frm.CHOSED_VALUE - dTotal, 2)
                    If popravak <> 0 Then
                        For i = 0 To grdStavke.Rows.Count - 1
                            Dim vol As Double = grdStavke.Rows(i).Cells("QUANTITY").Value
                            If grdStavke.Rows(i).Cells("MPC_RABAT").Value + popravak < grdStavke.Rows(i).Cells("MPC").Value Then
                                If vol <> 0 Then
                                    grdStavke.Rows(i).Cells("MPC_RABAT").Value = grdStavke.Rows(i).Cells("MPC_RABAT").Value + Math.Round(popravak / vol, 2)
                                End If
                                ' The gap is re-read from dTotal after each adjusted row, and the
                                ' loop stops once it reaches zero.
                                popravak = Math.Round(frm.CHOSED_VALUE - dTotal, 2)
                                If popravak = 0 Then Exit For
                            End If
                        Next
                    End If
                    frm.Dispose()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnUsluge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            OpenArticalList(False, 3, "", 2)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' The PP dialog gets the grid's data table through dtImput; Recalculate_Bill runs
            ' before PP_IZNOS is read.
            m_Bill.dtImput = m_dtDataSource
            Dim frm As New frm_FIN_PP_BILL(m_Bill, 1)
            frm.ShowDialog()
            frm.Dispose()
            Recalculate_Bill()
            ' The presence test uses the label text, not DESCRIPTION. A positive PP amount appends
            ' G_PP_Description on a new line once; zero or less removes it. Trim drops the
            ' leftover line breaks.
            If lbl_napomena.Text.IndexOf(G_PP_Description) = -1 And m_Bill.PP_IZNOS > 0 Then
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION & Chr(13) & Chr(10) & G_PP_Description
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Trim
                lbl_napomena.Text = m_Bill.DESCRIPTION
            ElseIf m_Bill.PP_IZNOS <= 0 Then
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Replace(G_PP_Description, "")
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Trim
                lbl_napomena.Text = m_Bill.DESCRIPTION
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnBlagajna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBlagajna.Click
        Try
            Dim filter As New DRATATO.BASE_FILTER
            ' The daily cash report is scoped to this business premises and this payment device.
            filter.POSLOVNI_PROSTOR_ID = CInt(G_POSLOVNI_PROSTOR_MP.ID)
            filter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            filter.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
            filter.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA

            ' Before the hour FIN_SATI_RADA_U_SLIJEDECEM_DANU the report covers the whole previous
            ' day. Example: with 4, at 02:30 it shows yesterday and at 09:00 it shows today.
            If Hour(Now) < G_Postavke_DB.FIN_SATI_RADA_U_SLIJEDECEM_DANU Then
                filter.DateFrom = DRATATO.Mod_Main.DateToMinHour(Now.AddDays(-1))
                filter.DateTo = DRATATO.Mod_Main.DateToMaxHour(Now.AddDays(-1))
            Else
                filter.DateFrom = DRATATO.Mod_Main.DateToMinHour(Now)
                filter.DateTo = DRATATO.Mod_Main.DateToMaxHour(Now)
            End If

            Dim frmIzvj As New frm_MP_DNEVNI_BLAG_IZVJESTAJ_ORIG(filter, False)
            frmIzvj.ShowDialog()
            frmIzvj.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
