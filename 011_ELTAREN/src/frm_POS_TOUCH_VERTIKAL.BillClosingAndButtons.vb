' Closes the current touch-screen retail bill and handles the other header buttons of the vertical
' POS form. Closing runs these checks in order: closed year, grid data, stock and margin, then VAT
' registration. It then stores and fiscalizes the bill and prints it along one of two paths chosen
' by MP_ISPIS_INDEX. After printing it may open the cash drawer, show a change dialog and offer an
' e-invoice before clearing the form. The other handlers edit the shared m_Bill (note, paragon
' number, contact, company, membership, loyalty points, prepayment) or the item grid grdStavke,
' which drives bill totals such as dTotal and dPopust.
Imports System.ComponentModel
Imports DRATATO
Imports DRATATO.Mod_Main
Imports System.Threading.Thread
Imports DRATATO.mod_Language
Imports DRATATO.mod_Global


Partial Public Class frm_POS_TOUCH_VERTIKAL
    Inherits System.Windows.Forms.Form

#Region "DECLARATION"

#End Region

#Region "LOCAL FUNCTIONS"

#Region "OPTIONS"


    ''' <summary>
    ''' Runs the full bill-closing sequence. Each failed check or "No" answer leaves with Exit Sub,
    ''' so the bill stays on screen unchanged and can be corrected and closed again. Only a
    ''' successful store and fiscalization reaches printing, and only the end of the sequence
    ''' reaches ClearData.
    ''' </summary>
    Public Sub StartOption_ZAKLJUCIVANJE_RACUNA()

        Try

            ' A closed accounting year blocks closing before anything is read from the grid.
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            'Provjera dali je sve ok sa podacima--> forbid empty, message to enter data
            Me.grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
            ' The ExitEditMode call just above commits a cell that is still being edited, so
            ' SetData sees the value the operator typed. A False result from SetData stops
            ' closing.
            If Not SetData() Then Exit Sub
            'VERIFIKACIJA STANJA SKLADISTA!!!
            If G_Postavke_LOCAL.ALERT_MIN_KOLICINA = True Or G_Postavke_LOCAL.ALERT_NEGATIVNA_MARZA = True Or G_Postavke_LOCAL.MP_STOP_MIN_KOLICINA Then

                ' The stock and margin flags are read straight after the frm_FIN_RUC object is
                ' built from m_Bill. The form itself is never shown here.
                Dim frm As New frm_FIN_RUC(Me.m_Bill, 1, 0, 1)
                If frm.m_IS_COUNT_OK = False Or frm.m_IS_MARZA_OK = False Then
                    ' Branch order matters. A stock shortage with MP_STOP_MIN_KOLICINA set is a
                    ' hard stop even if the margin is also negative. Example: stock short, margin
                    ' OK, stop off, ALERT_MIN_KOLICINA off and only ALERT_NEGATIVNA_MARZA on. No
                    ' branch matches, so closing continues without a question.
                    If frm.m_IS_COUNT_OK = False And G_Postavke_LOCAL.MP_STOP_MIN_KOLICINA Then
                        MessageBox.Show("Postoje artikli s nedovoljnim stanjem na skladištu!" & vbNewLine & "Prilagodite količine na računu onima na skladistu!", "Info", MessageBoxButtons.OK)
                        Exit Sub
                    ElseIf frm.m_IS_COUNT_OK = False And frm.m_IS_MARZA_OK = False Then

                        ' This combined question is asked whenever both flags fail and the hard
                        ' stop did not apply, whichever alert setting enabled the outer check.
                        If MessageBox.Show("Postoje artikli s nedovoljnim stanjem i negativnom zaračunatom maržom na skladištu!" & vbNewLine & " Želite li nastaviti s zaključivanjem računa?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    ElseIf frm.m_IS_COUNT_OK = False And G_Postavke_LOCAL.ALERT_MIN_KOLICINA Then
                        If MessageBox.Show("Postoje artikli s nedovoljnim stanjem na skladištu!" & vbNewLine & " Želite li nastaviti s zaključivanjem računa?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    ElseIf frm.m_IS_MARZA_OK = False And G_Postavke_LOCAL.ALERT_NEGATIVNA_MARZA Then
                        If MessageBox.Show("Postoje artikli s negativnom zaračunatom maržom na skladištu!" & vbNewLine & " Želite li nastaviti s zaključivanjem računa?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    End If
                End If

            End If


            ' A company set as outside the VAT system may not close a bill that carries any VAT
            ' amount.
            If G_Postavke_DB.FIN_IS_IN_PDV = False And m_Bill.PDV <> 0 Then
                MessageBox.Show("Postavljeno da firma nije u sustavu pdv-a, a obračunat PDV!!!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'INSERT BILL --SINKRONIZIRAN
            If Not InsertAndFiskalBill(m_Bill, True) Then
                ' If storing or fiscalizing fails, nothing is printed and the form is not cleared.
                Exit Sub
            End If
            ' The closed bill's ID is kept globally so btnBillLast_Click can reopen it without a
            ' database lookup.
            G_LAST_BILL_ID = m_Bill.ID

            ' Index 0 prints through the report viewer and index 1 through the POS print dialog.
            ' Any other value prints nothing, but closing still continues to the e-invoice offer
            ' and ClearData.
            If varConfig_FISKALIZACIJA.MP_ISPIS_INDEX = 0 Then

                m_frmRep = New frm_Report()
                Try

                    ' If FIN_ISPIS_Racun returns False or throws, the bill detail window is shown
                    ' instead, so the operator still sees the closed bill.
                    If m_frmRep.FIN_ISPIS_Racun(m_frmRep.rptViewer.LocalReport, m_Bill, False, False, False) Then
                        m_frmRep.ShowDialog()
                    Else
                        mod_Functions.ShowBillDetail(m_Bill.ID)
                    End If

                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                    mod_Functions.ShowBillDetail(m_Bill.ID)

                End Try


                ' The drawer is opened only after the print preview has been closed.
                If varConfig_FISKALIZACIJA.AUTO_LADICA_OPEN Then
                    btnLadica_Click(Nothing, Nothing)
                End If

                ' The change dialog appears only when POVRAT_NOVCA is on and the bill's fiscal
                ' payment sign is "G".
                If varConfig_FISKALIZACIJA.POVRAT_NOVCA = True And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "G" Then
                    Dim frm As New frm_FIN_PovratNovca(Me.m_Bill)
                    frm.ShowDialog()
                    frm.Dispose()
                End If
            ElseIf varConfig_FISKALIZACIJA.MP_ISPIS_INDEX = 1 Then
                ' The POS print is started before the dialog is shown modally. The drawer and
                ' change steps below repeat the index-0 path.
                Dim frm As New frm_PUBLIC_print_POS("ISPIS RAČUNA", m_Bill.Fisk_total)
                frm.StartPrint_KONOBAR_TISAK_RACUNA(m_Bill)

                frm.ShowDialog()
                frm.Dispose()

                If varConfig_FISKALIZACIJA.AUTO_LADICA_OPEN Then
                    btnLadica_Click(Nothing, Nothing)
                End If
                If varConfig_FISKALIZACIJA.POVRAT_NOVCA = True And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "G" Then
                    Dim f As New frm_FIN_PovratNovca(Me.m_Bill)
                    f.ShowDialog()
                    f.Dispose()
                End If
            End If

            ' An e-invoice is offered only when every condition holds. The bill date must be on or
            ' after G_DATE_FISKAL2, a company must be set, the payment sign must be "T",
            ' e-invoicing must be enabled and BL_FISK2_ID must still be empty. BS_ID must also not
            ' be 10, 11 or 16.
            If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.FIN_HAVE_ERACUN And m_Bill.BL_FISK2_ID = "" And m_Bill.BS_ID <> 10 And m_Bill.BS_ID <> 11 And m_Bill.BS_ID <> 16 Then
                If MessageBox.Show("Želite li pokrenuti opciju slanja eRačuna?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' The result of Send_E_RACUN does not change what happens next; the form is
                    ' cleared either way.
                    If m_Bill.Send_E_RACUN(True) Then
                    End If
                End If

            End If

            'ClearData

            Me.ClearData()
            ' Refresh and DoEvents repaint the emptied form before the article list may open
            ' modally on top of it.
            Me.Refresh()
            Application.DoEvents()
            'FOCUSE
            Me.ActiveControl = txtSearch
            ' Opening the article list automatically lets the next sale start at once.
            If varConfig_FISKALIZACIJA.AUTO_ARTIKLI_OPEN Then 'Automatski otvori listu artikala
                btnArtikli_Click(Nothing, Nothing)
            End If

        Catch ex As Exception
            ' An exception anywhere above is only shown. If it happens after the bill was stored,
            ' the form is not cleared.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears every bill item, but only after an explicit "Yes" to the confirmation.
    ''' </summary>
    Private Sub btnDeleteAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_H2_DeleteAll.Click
        Try


            ' Any answer other than Yes, including closing the box, keeps the items.
            If MessageBox.Show("Jeste li sigurni da želite brisati sve stavke računa?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <>
                      Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
            Me.ClearData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub CancelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelToolStripMenuItem.Click

        ' Mode 2 ignores the Cancel menu item. In other modes it clears the company only when the
        ' context menu was opened on lblCompany.
        If m_mode <> 2 Then
            'DELETE VALUE FROM CONTROLER
            Dim cmnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            ' The casts assume the sender is a ToolStripMenuItem owned by a ContextMenuStrip; any
            ' other sender raises an invalid cast.
            Dim cms As ContextMenuStrip = DirectCast(cmnuItem.Owner, ContextMenuStrip)
            If cms.SourceControl.Equals(lblCompany) Then
                m_Bill.COMPANY_ID = 0
                lblCompany.Text = ""
            End If

        End If

    End Sub

    Private Sub UltraButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Shows the about dialog modally and disposes it afterwards.
            Dim frm As New frm_BASE_about("TELRAVO - POS")
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnNapomena_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_H6_Napomena.Click

        Try
            ' The note editor starts with the current description. Only an OK result writes back
            ' to m_Bill and the label, and any error is ignored without a message.
            Dim frm As New frm_HELP_EditTxt_ORIG(m_Bill.DESCRIPTION, 1, "UNOS NAPOMENE ZA RAČUN", 1250, 0, 1, 0)

            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_Bill.DESCRIPTION = frm.CHOSED_VALUE
                lbl_napomena.Text = m_Bill.DESCRIPTION

            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnParagon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            ' Same pattern as the note button, storing the result in the bill's fiscal paragon
            ' number field.
            Dim frm As New frm_HELP_EditTxt_ORIG(m_Bill.Fisk_fis_paragon_broj, 0, "UNOS PARAGON BROJA", 500, 0, 1, 0)


            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_Bill.Fisk_fis_paragon_broj = frm.CHOSED_VALUE
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnLadica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            ' A new printer object is built on each call from varConfig_InfoObjPrintMain. Closing
            ' the bill calls this handler with Nothing arguments.
            Dim m_Printer As New cls_prt_pos_printer(varConfig_InfoObjPrintMain)
            m_Printer.PRINT__LADICA()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnMembership_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_H8_Membership.Click


        Try
            ' Membership selection is refused when the membership module is not licensed.
            If Not G_LicenceStruct.IS_Clanarine_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm As New frm_ITEM_LIST(1, 5, 1, 700, 0, 0, 0, False, Nothing, Nothing, "", False, "", False, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Only a positive CHOSED_ID links a member. An OK result with no member selected
                ' leaves m_Bill unchanged.
                If frm.CHOSED_ID > 0 Then

                    m_Bill.MEM_ID = frm.CHOSED_ID
                    m_Bill.CONTACT_ID = frm.CHOSED_CONTACT_ID


                    lblContact.Text = frm.CHOSED_CONTACT_NAME
                    ' The bill's company is replaced only when the member's company differs from
                    ' this firm's own COMPANY_ID. CheckBillType then re-evaluates the bill type
                    ' for the new company.
                    If G_Postavke_DB.COMPANY_ID <> frm.CHOSED_COMPANY_ID Then
                        m_Bill.COMPANY_ID = frm.CHOSED_COMPANY_ID
                        lblCompany.Text = frm.CHOSED_COMPANY_NAME
                        CheckBillType()
                    End If
                    'Provjeri ima li loyalty boddova
                    LoyaltyPointsCheck()

                    'Provjeri ima li izuzeća za rabat za članove u šifarniku artikala
                    If grdStavke.Rows.Count > 0 Then
                        ' For every item row with a positive ARTIKAL_ID, the article is loaded and
                        ' its MPC4 overwrites MPC_RABAT when MPC4 is above zero. Rows whose
                        ' article has no MPC4 keep their price.
                        For i As Integer = 0 To grdStavke.Rows.Count - 1
                            Dim iArtID As Integer = mod_Global.GetValue(grdStavke.Rows(i), "ARTIKAL_ID")
                            If iArtID > 0 Then
                                Dim o As New FIN_Artical(iArtID)
                                If o.MPC4 > 0 Then
                                    grdStavke.Rows(i).Cells("MPC_RABAT").Value = o.MPC4
                                End If
                            End If
                        Next
                    End If
                End If

            Else
                ' Cancelling the picker removes the membership, but the contact and company set
                ' earlier stay on the bill.
                m_Bill.MEM_ID = 0
                m_Bill.MEM_IDENTIFICATION = ""
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Offers to redeem a member's loyalty points as a bill item. It runs only when loyalty is
    ''' enabled, a member is linked and a loyalty article is configured.
    ''' </summary>
    Public Sub LoyaltyPointsCheck()
        Try

            If G_Postavke_DB.MEM_HAVE_LOYALTY Then
                If m_Bill.MEM_ID > 0 And G_Postavke_DB.MEM_LOYALTY_ART_ID > 0 Then
                    Try

                        Dim fltr As New BASE_FILTER()
                        fltr.CLANSKA_ISKAZNICA_ID = m_Bill.MEM_ID
                        Dim frm1 As New frm_BASE_DB_Get()
                        ' The points query runs through the frm_BASE_DB_Get dialog. Its isOK flag
                        ' and ResObj DataTable carry the result back.
                        frm1.SetAction(441, fltr)
                        frm1.ShowDialog()

                        If frm1.isOK Then
                            Dim frmInfo As New frm_MEM_LOYALTY_INFO()
                            Dim dt As DataTable = CType(frm1.ResObj, DataTable)
                            If dt.Rows.Count <> 0 Then
                                Dim pointsEarned As Double = GetValue(dt.Rows(0), "POINTS_EARNED")
                                Dim pointsSpend As Double = GetValue(dt.Rows(0), "POINTS_SPEND")
                                ' The points balance is the sum of both columns, and its money
                                ' value is that sum times MEM_LOYALTY_POINT_SPENT_RATIO, rounded
                                ' to 2 decimals. Example: 120 earned, 0 spent and a ratio of 0.1
                                ' give 12.00.
                                Dim allPoints As Double = pointsEarned + pointsSpend
                                Dim pointsMoneyValue As Double = Math.Round(allPoints * G_Postavke_DB.MEM_LOYALTY_POINT_SPENT_RATIO, 2)
                                ' A zero or negative money value offers nothing, so an exhausted
                                ' card produces no question.
                                If pointsMoneyValue > 0 Then
                                    If MessageBox.Show("Na kartici imate skupljeno " + allPoints.ToString() + " bodova tj. " + DoubleToString(pointsMoneyValue) + G_Postavke_DB.VALUTA + ". " + vbNewLine + "Želite li iskoristiti bodove?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                        ' On "Yes" the configured loyalty article is added to the
                                        ' bill with the computed money value.
                                        AddArticle(G_Postavke_DB.MEM_LOYALTY_ART_ID, -1, 0, pointsMoneyValue)
                                    End If
                                End If
                            End If
                        Else
                            ' A failed query shows the dialog's error text instead of the points.
                            MessageBox.Show(frm1.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        frm1.Dispose()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnbtnKontakt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_H4_Kontakt.Click

        Try

            ' The contact list opens with the bill's current company.
            Dim frm As New frm_BASE_ContactList(Me.m_Bill.COMPANY_ID, Me.m_Bill.COMPANY_NAME, True)

            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Guid.Empty means no contact was picked, so an OK without a selection leaves the
                ' bill unchanged.
                If Not frm.CHOSED_CONTACT_ID.Equals(Guid.Empty) Then
                    m_Bill.CONTACT_NAME = frm.CHOSED_CONTACT_NAME
                    Me.lblContact.Text = frm.CHOSED_CONTACT_NAME
                    m_Bill.CONTACT_ID = frm.CHOSED_CONTACT_ID

                    'promjeni i firmu zbog korekcije...
                    m_Bill.COMPANY_NAME = frm.CHOSED_COMPANY_NAME
                    ' The chosen contact's company also replaces the bill's company name, label
                    ' and ID.
                    Me.lblCompany.Text = frm.CHOSED_COMPANY_NAME
                    m_Bill.COMPANY_ID = frm.CHOSED_COMPANY_ID

                End If
            End If
            ' Disposed on every path after the dialog closes, whatever its result.
            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnBillLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBillList.Click

        Try
            ' A value of zero or less means no bill was closed in this session, so the last bill
            ' of this payment device is looked up. Errors are ignored without a message.
            If G_LAST_BILL_ID <= 0 Then
                Dim m_data As New DAL_DB_FINANCE(mod_Global.G_ConString)
                G_LAST_BILL_ID = m_data.BILLS_GetBy_NU_ID(mod_Global_FIN.G_NAPLATNI_UREDJAJ_MP.ID)
            End If

            ShowBillDetail(G_LAST_BILL_ID)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Applies a bill-wide discount to grdStavke in one of three ways, chosen by
    ''' FIN_MP_POPUST_INDEX. Index 0 takes a percentage, index 1 a discount amount and index 2 a
    ''' target bill total.
    ''' </summary>
    Private Sub UltraButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDiscount.Click

        Try

            ' With index 0, the entered percentage is written unchanged into RABAT on every row.
            If G_Postavke_DB.FIN_MP_POPUST_INDEX = 0 Then
                Dim frm As New frm_HELP_NUMERIC_orig("Unesite % iznosa željenog popusta za sve stavke!", 0, 1, 2, False)
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    For i As Integer = 0 To grdStavke.Rows.Count - 1
                        If grdStavke.Rows.Count > i Then
                            grdStavke.Rows(i).Cells("RABAT").Value = frm.CHOSED_VALUE
                        End If
                    Next
                    frm.Dispose()
                End If
            ElseIf G_Postavke_DB.FIN_MP_POPUST_INDEX = 1 Then
                ' With index 1, the amount is turned into one percentage of the undiscounted
                ' total, dTotal plus dPopust. Example: dTotal 90, dPopust 10 and a wanted discount
                ' of 20 give 20 / 100 × 100 = 20 %.
                Dim frm As New frm_HELP_NUMERIC_orig("Unesite iznos željenog popusta ( " & G_Postavke_DB.BASE_VALUTA_ISO & " )!", dPopust, 1, 2, False)
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim newPopust As Double = frm.CHOSED_VALUE
                    Dim newRabat As Double = newPopust / (dTotal + dPopust) * 100
                    newRabat = Math.Round(newRabat, 2)
                    For i As Integer = 0 To grdStavke.Rows.Count - 1
                        If grdStavke.Rows.Count > i Then
                            grdStavke.Rows(i).Cells("RABAT").Value = newRabat
                        End If
                    Next
                    ' Any non-zero rounding difference between the requested amount and dPopust is
                    ' taken off MPC_RABAT on the first row with quantity 1 whose reduced price
                    ' stays below MPC. Only that one row is changed.
                    Dim dRemainder As Double = Math.Round((frm.CHOSED_VALUE - dPopust), 2)
                    If dRemainder <> 0 Then
                        For i As Integer = 0 To grdStavke.Rows.Count - 1
                            If grdStavke.Rows(i).Cells("QUANTITY").Value = 1 And (grdStavke.Rows(i).Cells("MPC_RABAT").Value - dRemainder) < grdStavke.Rows(i).Cells("MPC").Value Then
                                grdStavke.Rows(i).Cells("MPC_RABAT").Value = grdStavke.Rows(i).Cells("MPC_RABAT").Value - dRemainder
                                Exit For
                            End If
                        Next
                    End If
                    frm.Dispose()
                End If

            ElseIf G_Postavke_DB.FIN_MP_POPUST_INDEX = 2 Then

                ' With index 2, the target total becomes a percentage of the undiscounted total.
                ' Example: dTotal 90, dPopust 10 and a target of 80 give (1 − 80 / 100) × 100 = 20
                ' %.
                Dim frm As New frm_HELP_NUMERIC_orig("Unesite željeni iznos računa ( " & G_Postavke_DB.BASE_VALUTA_ISO & " )!", dTotal, 1, 2, False)
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim newTotal As Double = frm.CHOSED_VALUE
                    Dim newRabat As Double = (1 - newTotal / (dPopust + dTotal)) * 100
                    newRabat = Math.Round(newRabat, 2)

                    Dim dRemainder As Double
                    Dim dQuantity As Double

                    For i As Integer = 0 To grdStavke.Rows.Count - 1
                        If grdStavke.Rows.Count > i Then
                            grdStavke.Rows(i).Cells("RABAT").Value = newRabat
                        End If
                    Next
                    'zaokružiti stavak---i te stavke za koje je rabat ispod IZLAZa
                    dRemainder = Math.Round(frm.CHOSED_VALUE - dTotal, 2)
                    'Zaokruzi na stavci
                    If dRemainder <> 0 Then
                        ' The rounding remainder is applied per unit on the first row where
                        ' MPC_RABAT plus the remainder stays below MPC. Example: a remainder of
                        ' 0.03 on quantity 3 adds 0.01. Rows with zero quantity are skipped, and
                        ' the loop stops once the recomputed remainder is zero.
                        For i As Integer = 0 To grdStavke.Rows.Count - 1
                            dQuantity = grdStavke.Rows(i).Cells("QUANTITY").Value

                            If grdStavke.Rows(i).Cells("MPC_RABAT").Value + dRemainder < grdStavke.Rows(i).Cells("MPC").Value Then
                                If dQuantity <> 0 Then
                                    grdStavke.Rows(i).Cells("MPC_RABAT").Value = grdStavke.Rows(i).Cells("MPC_RABAT").Value + Math.Round(dRemainder / dQuantity, 2)
                                End If
                                dRemainder = Math.Round(frm.CHOSED_VALUE - dTotal, 2)
                                If dRemainder = 0 Then
                                    Exit For
                                End If
                            End If

                        Next
                    End If


                    frm.Dispose()

                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnUsluge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Opens the article list with fixed arguments; any error is shown to the operator.
            OpenArticalList(0, 3, "", 2)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub btnPP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            ' The grid's data source is handed to the bill before the prepayment dialog opens, so
            ' the dialog works on the current items. Recalculate_Bill afterwards updates totals
            ' for any prepayment entered.
            m_Bill.dtImput = m_dtDataSource
            Dim frm As New frm_FIN_PP_BILL(m_Bill, 1)
            frm.ShowDialog()
            frm.Dispose()
            Recalculate_Bill()

            ' G_PP_Description is appended once when a prepayment exists and the note does not
            ' already contain it. It is removed when the prepayment is zero or less. Trim drops
            ' the leading line break left when the note was empty.
            If Me.lbl_napomena.Text.IndexOf(G_PP_Description) = -1 And m_Bill.PP_IZNOS > 0 Then
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION & vbNewLine & G_PP_Description
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Trim
                Me.lbl_napomena.Text = m_Bill.DESCRIPTION
            ElseIf m_Bill.PP_IZNOS <= 0 Then
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Replace(G_PP_Description, "")
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Trim
                Me.lbl_napomena.Text = m_Bill.DESCRIPTION
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnBlagajna_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBlagajna.Click

        Try
            Dim fltr As New BASE_FILTER
            ' The cash report is filtered to this form's business premises and payment device.
            fltr.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            fltr.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora

            fltr.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
            fltr.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA

            ' Hours before FIN_SATI_RADA_U_SLIJEDECEM_DANU still count as the previous business
            ' day. Example: with the setting at 3, opening the report at 01:30 shows yesterday's
            ' span from DateToMinHour to DateToMaxHour.
            If Hour(Now) < G_Postavke_DB.FIN_SATI_RADA_U_SLIJEDECEM_DANU Then
                fltr.DateFrom = DateToMinHour(Now.AddDays(-1))
                fltr.DateTo = DateToMaxHour(Now.AddDays(-1))
            Else
                fltr.DateFrom = DateToMinHour(Now)
                fltr.DateTo = DateToMaxHour(Now)
            End If
            ' The daily cash report opens modally and is disposed once it is closed.
            Dim frm As New frm_MP_DNEVNI_BLAG_IZVJESTAJ_ORIG(fltr, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

#End Region



#End Region


End Class
