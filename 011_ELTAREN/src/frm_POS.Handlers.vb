' Runs the POS screen's buttons, which act on the open bill m_Bill, its labels and the shared
' settings; frm_KeyDown also calls most of them with Nothing as sender and arguments. Closing a
' bill is a fixed chain: year-closed check, grid commit, SetData, optional stock and margin check,
' VAT check, InsertAndFiskalBill, printing, then drawer, change and eRačun prompts, and finally
' ClearData. The buyer, contact and membership handlers write into m_Bill and call CheckBillType
' whenever the company changes. Most other handlers open a dialog, copy its choice into the bill,
' dispose it, and report exceptions through SHOW_EXCEPTION_MESSAGE.
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' The buttons of the POS screen (as the touch screens frm_POS_TOUCH / _VERTIKAL do the same work): closing the bill
''' (store, fiscalise, print on the receipt printer or through the report viewer), clearing it, buyer, contact,
''' membership card, payment type, note, paragon number, cash drawer, bill list, tips, control centre and logoff.
''' </summary>
Partial Public Class frm_POS

    Private Sub btn_Zakljucak_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Zakljucak.Click
        Try
            ' A closed year stops the close before any grid row is committed or any data is read.
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Commits the row being edited, so that SetData reads the last value typed into the
            ' grid.
            grdStavke.PerformAction(UltraGridAction.CommitRow)
            ' When SetData returns False the close ends here and nothing is stored.
            If SetData() = False Then Exit Sub
            If G_Postavke_LOCAL.ALERT_MIN_KOLICINA = True Or G_Postavke_LOCAL.ALERT_NEGATIVNA_MARZA = True Or G_Postavke_LOCAL.MP_STOP_MIN_KOLICINA = True Then
                ' The form is constructed but never shown; only its m_IS_COUNT_OK and
                ' m_IS_MARZA_OK flags are read right after construction.
                Dim frm As New frm_FIN_RUC(m_Bill, True, False, True)
                ' MP_STOP_MIN_KOLICINA is checked first and is a hard stop. With it and
                ' ALERT_MIN_KOLICINA both on and stock short, the stop message wins and no
                ' question is asked.
                If frm.m_IS_COUNT_OK = False And G_Postavke_LOCAL.MP_STOP_MIN_KOLICINA = True Then
                    MessageBox.Show("Postoje artikli s nedovoljnim stanjem na skladištu!" & vbCrLf & "Prilagodite količine na računu onima na skladistu!", "Info", MessageBoxButtons.OK)
                    Exit Sub
                ElseIf (frm.m_IS_COUNT_OK = False And G_Postavke_LOCAL.ALERT_MIN_KOLICINA) Or (frm.m_IS_MARZA_OK = False And G_Postavke_LOCAL.ALERT_NEGATIVNA_MARZA) Then
                    If MessageBox.Show("Postoje artikli s nedovoljnim stanjem ili negativnom maržom na skladištu!" & vbCrLf & " Želite li nastaviti s zaključivanjem računa?", "Upit", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
                End If
            End If
            ' A company set as outside the VAT system may not close a bill whose PDV is non-zero.
            If G_Postavke_DB.FIN_IS_IN_PDV = False And m_Bill.PDV <> 0 Then
                MessageBox.Show("Postavljeno da firma nije u sustavu pdv-a, a obračunat PDV!!!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' An exception in any step after this call goes to the Catch and skips ClearData, so
            ' the bill stays on screen.
            If InsertAndFiskalBill(m_Bill, True) = False Then Exit Sub
            G_LAST_BILL_ID = m_Bill.ID
            ISChanged = True
            ' Index 0 prints through the report viewer and falls back to ShowBillDetail when
            ' FIN_ISPIS_Racun returns False. Index 1 prints on the POS printer. Any other index
            ' prints nothing.
            If varConfig_FISKALIZACIJA.MP_ISPIS_INDEX = 0 Then
                m_frmRep = New frm_Report
                If m_frmRep.FIN_ISPIS_Racun(m_frmRep.rptViewer.LocalReport, m_Bill, False, False, False) Then m_frmRep.ShowDialog() Else ShowBillDetail(m_Bill.ID)
            ElseIf varConfig_FISKALIZACIJA.MP_ISPIS_INDEX = 1 Then
                Dim frm As New frm_PUBLIC_print_POS("ISPIS RAČUNA", m_Bill.Fisk_total)
                frm.StartPrint_KONOBAR_TISAK_RACUNA(m_Bill)
                frm.ShowDialog()
                frm.Dispose()
            End If
            ' The drawer and the change dialog follow only the two print paths, so with any other
            ' print index neither runs.
            If varConfig_FISKALIZACIJA.MP_ISPIS_INDEX = 0 Or varConfig_FISKALIZACIJA.MP_ISPIS_INDEX = 1 Then
                If varConfig_FISKALIZACIJA.AUTO_LADICA_OPEN Then btnLadica_Click(Nothing, Nothing)
                ' The change dialog appears only when POVRAT_NOVCA is on and the payment's fiscal
                ' sign is "G".
                If varConfig_FISKALIZACIJA.POVRAT_NOVCA And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "G" Then
                    Dim frmPovrat As New frm_FIN_PovratNovca(m_Bill)
                    frmPovrat.ShowDialog()
                    frmPovrat.Dispose()
                End If
            End If
            ' The eRačun offer needs all of these: a date on or after G_DATE_FISKAL2, a company
            ' buyer, fiscal sign "T", FIN_HAVE_ERACUN, an empty BL_FISK2_ID, and a BS_ID other
            ' than 10, 11 and 16.
            If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" _
               And G_Postavke_DB.FIN_HAVE_ERACUN And m_Bill.BL_FISK2_ID = "" And m_Bill.BS_ID <> 10 And m_Bill.BS_ID <> 11 And m_Bill.BS_ID <> 16 Then
                If MessageBox.Show("Želite li pokrenuti opciju slanja eRačuna?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then m_Bill.Send_E_RACUN(True)
            End If
            ' Resets the screen for the next bill and puts the grid back in focus so item entry
            ' can continue.
            ClearData()
            Me.ActiveControl = grdStavke
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDeleteAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDeleteAll.Click
        ' Any answer other than Yes keeps the items.
        If MessageBox.Show("Jeste li sigurni da želite brisati sve stavke računa?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        ClearData()
    End Sub

    ''' <summary>The context menu's Cancel on the buyer label removes the buyer (not in read-only mode).</summary>
    Private Sub CancelToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CancelToolStripMenuItem.Click
        ' In mode 2 the buyer and contact stay unchanged.
        If m_mode = 2 Then Exit Sub
        ' Both casts throw when the sender is not a menu item owned by a ContextMenuStrip, and
        ' this handler has no Try.
        Dim parent As ContextMenuStrip = DirectCast(DirectCast(sender, ToolStripMenuItem).Owner, ContextMenuStrip)
        If parent.SourceControl Is lblCompany Then
            m_Bill.COMPANY_ID = 0
            m_Bill.COMPANY_NAME = ""
            lblCompany.Text = ""
            ' Removing the company re-checks the bill type; removing only the contact does not.
            CheckBillType()
        ElseIf parent.SourceControl Is lblContact Then
            m_Bill.CONTACT_ID = Guid.Empty
            m_Bill.CONTACT_NAME = ""
            lblContact.Text = ""
        End If
    End Sub

    ''' <summary>Buyer of an R1 bill: the chosen company, its discount offered for the entered items.</summary>
    Private Sub btnR1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnR1.Click
        Try
            Dim chl As New DRATATO.frm_BASE_CompanyList(1, True, False)
            If chl.ShowDialog = DialogResult.OK AndAlso chl.CHOSED_COMPANY_ID > 0 Then
                m_Bill.COMPANY_NAME = chl.CHOSED_COMPANY_NAME
                m_Bill.COMPANY_ID = chl.CHOSED_COMPANY_ID
                lblCompany.Text = chl.CHOSED_COMPANY_NAME & ", " & chl.CHOSED_COMPANY_ADDRESS & ", OIB: " & chl.CHOSED_COMPANY_OIB
                ' With a head company and FIN_AUTO_RABAT on, the discount comes from
                ' GetCompanyRbat for the head company. Otherwise the chosen company's own discount
                ' is used, so with HEAD_COMPANY_ID 0 it is always CHOSED_COMPANY_RABAT.
                m_COMPANY_RABAT = If(chl.HEAD_COMPANY_ID > 0 And G_Postavke_DB.FIN_AUTO_RABAT, GetCompanyRbat(chl.HEAD_COMPANY_ID), chl.CHOSED_COMPANY_RABAT)
                CheckBillType()
                ' The offer appears only for a positive discount and a non-empty grid; Yes
                ' overwrites RABAT on every row, including rows that already had a discount.
                If m_COMPANY_RABAT > 0 And grdStavke.Rows.Count > 0 Then
                    If MessageBox.Show("Za firmu je odobren popust od " & DoubleToString(m_COMPANY_RABAT) & " %." & vbCrLf & "Želite li unesenim stavkama dodjeliti popust? ", "Upit", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        For Each oRow As UltraGridRow In grdStavke.Rows
                            oRow.Cells("RABAT").Value = m_COMPANY_RABAT
                        Next
                    End If
                End If
            End If
            ' Reached after a Cancel as well, but skipped when an exception is thrown earlier in
            ' the Try.
            chl.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnbtnKontakt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnKontakt.Click
        Try
            Dim frm As New DRATATO.frm_BASE_ContactList(m_Bill.COMPANY_ID, m_Bill.COMPANY_NAME, True)
            ' Guid.Empty counts as no choice, so the bill keeps its current contact.
            If frm.ShowDialog() = DialogResult.OK AndAlso Not frm.CHOSED_CONTACT_ID.Equals(Guid.Empty) Then
                m_Bill.CONTACT_NAME = frm.CHOSED_CONTACT_NAME
                m_Bill.CONTACT_ID = frm.CHOSED_CONTACT_ID
                lblContact.Text = frm.CHOSED_CONTACT_NAME
                ' A contact tied to a company also replaces the buyer. Only the name goes to
                ' lblCompany, and m_COMPANY_RABAT keeps its previous value.
                If frm.CHOSED_COMPANY_ID > 0 Then
                    m_Bill.COMPANY_NAME = frm.CHOSED_COMPANY_NAME
                    m_Bill.COMPANY_ID = frm.CHOSED_COMPANY_ID
                    lblCompany.Text = frm.CHOSED_COMPANY_NAME
                    CheckBillType()
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnMembership_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMembership.Click
        Try
            ' Without a registered membership module no dialog is opened.
            If G_LicenceStruct.IS_Clanarine_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm As New frm_ITEM_LIST(True, 5, True, 700, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            ' A Cancel or a chosen ID of 0 clears only the card fields; a contact or company set
            ' earlier stays on the bill.
            If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_ID > 0 Then
                m_Bill.MEM_ID = frm.CHOSED_ID
                m_Bill.CONTACT_ID = frm.CHOSED_CONTACT_ID
                lblContact.Text = frm.CHOSED_CONTACT_NAME
                lblMembershipCard.Text = frm.CHOSED_NAME
                ' The buyer changes only when the card's company differs from
                ' G_Postavke_DB.COMPANY_ID; then only COMPANY_ID and the label are set.
                If Not G_Postavke_DB.COMPANY_ID = frm.CHOSED_COMPANY_ID Then
                    m_Bill.COMPANY_ID = frm.CHOSED_COMPANY_ID
                    lblCompany.Text = frm.CHOSED_COMPANY_NAME
                    CheckBillType()
                End If
            Else
                m_Bill.MEM_ID = 0
                m_Bill.MEM_IDENTIFICATION = ""
                lblMembershipCard.Text = ""
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnNP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNP.Click
        ' The button ignores the Boolean result that other callers can use.
        StartOptionChangePaymentType()
    End Sub

    ''' <summary>True when a payment type was chosen; its fiscal sign goes to the bill.</summary>
    Public Function StartOptionChangePaymentType() As Boolean
        Try
            Dim chl As New DRATATO.frm_BASE_PaymentTypeista(True, False, False, False, False)
            ' A Cancel or an ID of 0 leaves the payment unchanged and falls through to Return
            ' False, as an exception also does.
            If chl.ShowDialog = DialogResult.OK AndAlso chl.CHOSED_PT_ID > 0 Then
                m_Bill.PAYMENT_TYPE = chl.CHOSED_PT_NAME
                m_Bill.PAYMENT_TYPE_ID = chl.CHOSED_PT_ID
                ' The same fiscal sign goes to both fields, so the check in btn_Zakljucak_Click
                ' and the fiscal data agree.
                m_Bill.PAYMENT_TYPE_FISKAL_SIGN = chl.CHOSED_PT_FISKAL_SIGN
                m_Bill.Fisk_fis_np = chl.CHOSED_PT_FISKAL_SIGN
                lblPaymentType.Text = chl.CHOSED_PT_NAME
                Return True
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return False
    End Function

    Private Sub btnNapomena_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNapomena.Click
        Dim frm As New DRATATO.frm_HELP_EditTxt_ORIG(m_Bill.DESCRIPTION, True, "UNOS NAPOMENE ZA RAČUN", 1250, False, True, False)
        If frm.ShowDialog() = DialogResult.OK Then
            m_Bill.DESCRIPTION = frm.CHOSED_VALUE
            lbl_napomena.Text = m_Bill.DESCRIPTION
        End If
        frm.Dispose()
    End Sub

    Private Sub btnParagon_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnParagon.Click
        Dim frm As New DRATATO.frm_HELP_EditTxt_ORIG(m_Bill.Fisk_fis_paragon_broj, False, "UNOS PARAGON BROJA", 500, False, True, False)
        ' The paragon number changes only on OK; a Cancel keeps the previous value.
        If frm.ShowDialog() = DialogResult.OK Then m_Bill.Fisk_fis_paragon_broj = frm.CHOSED_VALUE
        frm.Dispose()
    End Sub

    ''' <summary>Opens the cash drawer through the receipt printer (also called after printing).</summary>
    Private Sub btnLadica_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLadica.Click
        Try
            ' A new printer object is built from varConfig_InfoObjPrintMain on each call,
            ' including calls made after printing.
            Dim pritn As New cls_prt_pos_printer(varConfig_InfoObjPrintMain)
            pritn.PRINT__LADICA()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Retail bills of this business premises and payment device since yesterday.</summary>
    Private Sub btnBillList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBillList.Click
        Try
            Dim b As New BASE_FILTER
            b.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            b.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            b.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
            b.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA
            ' Spans yesterday and today, so bills from before midnight stay visible early in the
            ' day.
            b.DateFrom = DateToMinHour(Now.AddDays(-1))
            b.DateTo = DateToMaxHour(Now)
            Dim frm As New frm_MP_BillList(b, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnNapojnice_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNapojnice.Click
        Try
            If G_Postavke_DB.FIN_HAVE_NAPOJNICE = False Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Uses the same two-day window as the bill list, but the filter carries only the
            ' premises and no payment device.
            Dim b As New BASE_FILTER
            b.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            b.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            b.DateFrom = DateToMinHour(Now.AddDays(-1))
            b.DateTo = DateToMaxHour(Now)
            Dim frm As New frm_BASE_DB_Get()
            ' The dialog runs the IZV_NAPOJNICE action; isOK then decides between showing ResObj
            ' in a grid and showing m_bw_ErrMess.
            frm.SetAction(BW.IZV_NAPOJNICE, b)
            frm.ShowDialog()
            If frm.isOK Then
                Dim ib As New frm_ITEM_GRID(0, frm.ResObj, True)
                ib.ShowDialog()
                ib.Dispose()
            Else
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnKontrolniCentar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnKontrolniCentar.Click
        Try
            Dim Kont_Centar As New frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R
            Kont_Centar.ShowDialog()
            ' The status labels, payment label, title, grid appearance and scanners are reloaded
            ' only when the control centre reports changed settings.
            If Kont_Centar.m_RELOAD_SETTINGS = True Then
                DisplayFiskalizacijaInfo()
                SetNacinPlacanjaInfo()
                DisplayTitleCaptation()
                SetDataGridAppearence()
                SetSkeners()
            End If
            Kont_Centar.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnLogin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLogin.Click
        ' The form itself does nothing further here; the logoff is left to whoever handles the
        ' Logoff event.
        RaiseEvent Logoff()
    End Sub

End Class
