' Handles the bill form's keyboard navigation and bill closing: hotkeys, cell-by-cell movement in
' the item grid, saving with fiscalisation and payment splitting, switching between edit and
' non-edit modes, clearing linked references, choosing user and payment type, emailing the bill as
' a PDF and opening the article picker. Most handlers read or change the shared m_Bill and check
' m_mode. In mode 2, saving, Tab handling and reference clearing are refused and F6 starts
' editing. Mode 1 is entered by btnEdit_Click. Mode 3 makes closing insert and fiscalise the bill
' instead of only updating it. After a successful close or refresh, LoadData reloads the form from
' m_Bill.
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Reporting.WinForms

Partial Public Class frm_FIN_Bill_VP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Report form whose rptViewer.LocalReport bwFileSave_DoWork saves, so it must be assigned
    ''' before that worker starts.
    ''' </summary>
    Private m_frmRep As frm_Report

#Region "CONTEXT MENU STRUP ISPISI I SPREMI IZVJESTAJE"

#Region "FORM EVENTS"


    ''' <summary>
    ''' Form-level hotkeys: Escape closes the form, F3 opens the article list, F6 starts editing,
    ''' and F5 or F9 close the bill. Any other key goes to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then 'ESC
            Me.Close()
        ElseIf e.KeyCode = Keys.F3 Then
            btnArticleList_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F6 Then 'EDIT
            ' F6 acts only in mode 2, which is the mode in which editing has not yet been started.
            If m_mode = 2 Then
                btnEdit_Click(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then
            ' Saving from the keyboard is refused in mode 2, the same mode in which F6 offers
            ' editing.
            If m_mode = 2 Then Exit Sub
            btnSave_Click(Nothing, Nothing)
        Else
            ' The remaining keys pass to ShowPrecaci together with their event args.
            ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' Replaces the grid's default key handling so that Enter and the arrow keys move between cells
    ''' and leave edit mode, and Tab moves only to cells that can be edited. Without an active row
    ''' and cell there is nothing to move from, so the handler returns.
    ''' </summary>
    Private Sub grdStavke_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdStavke.KeyDown
        If grdStavke.ActiveRow Is Nothing Then Exit Sub
        If grdStavke.ActiveCell Is Nothing Then Exit Sub

        ' In the OPIS cell every key except Tab is left unhandled, so arrows and Enter work inside
        ' the cell's own text instead of moving to another cell.
        If grdStavke.ActiveCell.Column.Key = "OPIS" AndAlso e.KeyCode <> System.Windows.Forms.Keys.Tab Then
            e.Handled = False
            Exit Sub
        End If
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on the DELETE column does not remove the row. It sets the row's DELETED flag,
            ' and Recalculate_Bill then updates the totals.
            If grdStavke.ActiveCell.Column.Key = "DELETE" Then 'BRISANJE REDA
                grdStavke.ActiveRow.Cells("DELETED").Value = True
                Recalculate_Bill()
                grdStavke.Focus()

            ElseIf (grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Or grdStavke.ActiveCell.Column.Key = "ART_BAR_KOD") And varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS Then
                grdStavke.Focus()
                If G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_BILL Then
                    grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("PAK_NUM")
                Else
                    grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                End If

                ' Entering and at once leaving edit mode leaves the new cell active but not
                ' editing. The same pair is used in OpenArticalList.
                grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
            Else
                ' Otherwise Enter moves one cell down. Landing on the add row puts it straight
                ' into editing, so a new item can be typed at once.
                grdStavke.PerformAction(UltraGridAction.BelowCell)
                grdStavke.PerformAction(UltraGridAction.ExitEditMode)
                If grdStavke.ActiveRow.IsAddRow Then
                    EnterEditModeOnAddRow()
                End If
            End If
        ElseIf e.KeyCode = Keys.Down Then
            ' In NAZIV and CODE, Up and Down are left to the cell's own handling and are not
            ' turned into row moves.
            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
                Exit Sub
            End If
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.BelowCell)
            grdStavke.PerformAction(UltraGridAction.ExitEditMode)
        ElseIf e.KeyCode = Keys.Up Then
            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
                Exit Sub
            End If
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.AboveCell)
            grdStavke.PerformAction(UltraGridAction.ExitEditMode)
        ElseIf e.KeyCode = Keys.Right Then
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.NextCellByTab)
            grdStavke.PerformAction(UltraGridAction.ExitEditMode)
        ElseIf e.KeyCode = Keys.Left Then
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.PrevCellByTab)
            grdStavke.PerformAction(UltraGridAction.ExitEditMode)
        ElseIf e.KeyCode = Keys.Tab Then
            ' In mode 2 Tab is left unhandled, and the grid applies its default behaviour.
            If m_mode = 2 Then Exit Sub
            e.Handled = True
            grdStavke.PerformAction(UltraGridAction.NextCellByTab)
            grdStavke.PerformAction(UltraGridAction.EnterEditMode)
            ' Keeps tabbing past cells that do not enter edit mode, such as read-only cells. It
            ' stops at the first cell in edit mode, when no cell is active or NextCellByTab returns
            ' False at the end of the grid.
            Do While Not grdStavke.ActiveCell Is Nothing AndAlso grdStavke.ActiveCell.IsInEditMode = False
                If Not grdStavke.PerformAction(UltraGridAction.NextCellByTab) Then Exit Do
                grdStavke.PerformAction(UltraGridAction.EnterEditMode)
            Loop
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Runs on the background worker. It saves the rendered report to the configured FIN_BILL_PATH,
    ''' and a blank or whitespace path skips the save.
    ''' </summary>
    Private Sub bwFileSave_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwFileSave.DoWork
        Try
            If G_Postavke_DB.FIN_BILL_PATH.Trim <> "" Then
                Dim objPrintReport As New BASE_PrintReport
                objPrintReport.Save(m_frmRep.rptViewer.LocalReport, 1, G_Postavke_DB.FIN_BILL_PATH, False)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "PUB OPIONS"

    ''' <summary>
    ''' Duplicates the bill only after CanEdit_BILLS accepts it. Here the flags are False and True,
    ''' while btnEdit_Click passes True and True.
    ''' </summary>
    Private Sub btnCoppy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCoppy.Click
        Try
            If Not mod_Functions.CanEdit_BILLS(m_Bill, False, True) Then Exit Sub
            DuplicateBill(m_Bill)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        StartOption_ZAKLJUCIVANJE_RACUNA()
    End Sub
    ''' <summary>
    ''' Closes the bill. The steps are ordered: commit the grid, read and validate the form, require
    ''' at least one item, then either insert and fiscalise (mode 3) or update. After that come the
    ''' advance-payment check, the reload and the optional eRacun prompt. Any step that returns
    ''' False or shows a message stops the rest.
    ''' </summary>
    Sub StartOption_ZAKLJUCIVANJE_RACUNA()

        Try
            ' Once the system year is closed, no bill can be closed from this form.
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Moving the active cell down takes the cell being edited out of edit mode, so its
            ' value is in the grid before SetData reads it.
            grdStavke.PerformAction(UltraGridAction.BelowCell)
            If Not SetData() Then Exit Sub
            If Not ValidateFields() Then Exit Sub

            If m_Bill.dtImput.Rows.Count = 0 Then
                MessageBox.Show(str_pageKonobarTouch_Msg_NoArticles, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_mode = 3 Then

                ' For a multi-payment type, the split dialog must end with OK. If exactly one of
                ' the three totals is non-zero, that part's payment ID becomes the bill's single
                ' payment type. For example, TOTAL1=0, TOTAL2=80, TOTAL3=0 selects BL_NP2_ID. When
                ' all three are zero, the first branch matches and BL_NP1_ID is used. When two or
                ' more are non-zero, PAYMENT_TYPE_ID is left unchanged.
                If GetPayment_OpenMultiPaymentOption_ByID(m_Bill.PAYMENT_TYPE_ID) Then
                    Dim frm = New frm_FIN_PaymentTypeMulty(m_Bill)
                    frm.LoadData(m_Bill, 1)
                    Dim dlgResult = frm.ShowDialog()
                    frm.Dispose()
                    If dlgResult <> Windows.Forms.DialogResult.OK Then Exit Sub

                    If m_Bill.BL_TOTAL2 = 0 And m_Bill.BL_TOTAL3 = 0 Then
                        m_Bill.PAYMENT_TYPE_ID = m_Bill.BL_NP1_ID
                    ElseIf m_Bill.BL_TOTAL1 = 0 And m_Bill.BL_TOTAL3 = 0 Then
                        m_Bill.PAYMENT_TYPE_ID = m_Bill.BL_NP2_ID
                    ElseIf m_Bill.BL_TOTAL1 = 0 And m_Bill.BL_TOTAL2 = 0 Then
                        m_Bill.PAYMENT_TYPE_ID = m_Bill.BL_NP3_ID
                    End If

                End If


                ' Insertion and fiscalisation happen before IsAlowedToCloseBill runs. A message
                ' from that check therefore stops only the later steps: refund dialog, drawer,
                ' advance check and reload.
                If Not InsertAndFiskalBill(m_Bill, False) Then Exit Sub

                Dim sError = IsAlowedToCloseBill(m_Bill)
                If sError <> "" Then
                    MessageBox.Show(sError, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If


                ' The refund dialog appears only when POVRAT_NOVCA is on and the payment type's
                ' fiscal sign is "G".
                If varConfig_FISKALIZACIJA.POVRAT_NOVCA And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "G" Then

                    Dim frm_SMS As New frm_FIN_PovratNovca(m_Bill)
                    frm_SMS.ShowDialog()
                    frm_SMS.Dispose()

                End If

                If varConfig_FISKALIZACIJA.AUTO_LADICA_OPEN Then
                    btnLadica_Click(Nothing, Nothing)
                End If
            Else
                ' In modes other than 3 the bill is only updated, with no fiscalisation, payment
                ' split or drawer.
                m_Bill.Update()
            End If

            ' The open-advance check runs only for a bill with a company, paid by a type whose
            ' fiscal sign is "T", and whose bill type is neither 2 nor 5.
            If m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" And Not (m_Bill.BILL_TYPE_ID = 2 Or m_Bill.BILL_TYPE_ID = 5) Then
                m_Bill.CheckOpenAvans_and_upadte_reference()
            End If

            ' ISChanged tells the caller that data changed. LoadData then rebuilds the form from
            ' the saved bill, which the eRacun condition below reads.
            ISChanged = True
            LoadData(m_Bill)

            'Send eRacun
            If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.FIN_HAVE_ERACUN And m_Bill.BL_FISK2_ID = "" And Not (m_Bill.BS_ID = 10 Or m_Bill.BS_ID = 11 Or m_Bill.BS_ID = 16) Then
                If MessageBox.Show("Želite li pokrenuti opciju slanja eRačuna?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    btn_eRacun_Click(Nothing, Nothing)
                End If
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sends the drawer command through the POS printer described by varConfig_InfoObjPrintMain. It
    ''' has no Handles clause and is called from StartOption_ZAKLJUCIVANJE_RACUNA.
    ''' </summary>
    Private Sub btnLadica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim objPrt = New cls_prt_pos_printer(varConfig_InfoObjPrintMain)
            objPrt.PRINT__LADICA()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Edit needs CanEdit_BILLS to accept the bill. Before mode 1 is set,
    ''' SetCompany_AutoRabat_PosebniCjenik is called with the bill's COMPANY_ID and the form's price
    ''' list, rebate and deferral fields.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If Not mod_Functions.CanEdit_BILLS(m_Bill, True, True) Then Exit Sub
        SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Bill.COMPANY_ID, m_COMPANY_ODGODA)
        SetMode(1, Nothing)
    End Sub

    Private Sub btnCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' In mode 1 Cancel discards the edits by reloading the bill. In any other mode it closes
        ' the form.
        If m_mode = 1 Then
            RefreshData()
        Else
            Close()
        End If
    End Sub

    Sub RefreshData()
        Try
            ' A new FIN_Bill is built from the current ID, so LoadData shows the stored state
            ' rather than the in-memory m_Bill.
            LoadData(New FIN_Bill(m_Bill.ID))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the text of the control the context menu was opened on. The control is found through
    ''' the clicked item's owning ContextMenuStrip.SourceControl. Passing False means the clipboard
    ''' data is not kept after the application exits, and any exception is ignored.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim mnuStrip As System.Windows.Forms.ToolStripMenuItem = DirectCast(sender, System.Windows.Forms.ToolStripMenuItem)
            Dim conMenuStrip As System.Windows.Forms.ContextMenuStrip = DirectCast(mnuStrip.Owner, System.Windows.Forms.ContextMenuStrip)
            Clipboard.SetDataObject(conMenuStrip.SourceControl.Text, False)
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears whichever reference belongs to the label the context menu was opened on. Clearing the
    ''' company also drops its rebate and special price list, and the contact is reset to an empty
    ''' Guid. Nothing is cleared in mode 2.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        If m_mode = 2 Then Exit Sub
        Dim mnuStrip As System.Windows.Forms.ToolStripMenuItem = DirectCast(sender, System.Windows.Forms.ToolStripMenuItem)
        Dim conMenuStrip As System.Windows.Forms.ContextMenuStrip = DirectCast(mnuStrip.Owner, System.Windows.Forms.ContextMenuStrip)


        If conMenuStrip.SourceControl.Equals(lblCompany) Then
            m_Bill.COMPANY_ID = 0
            m_COMPANY_RABAT = 0
            m_dt_CompanyCjenik = Nothing
            lblCompany.Text = ""
        ElseIf conMenuStrip.SourceControl.Equals(lblContact) Then
            m_Bill.CONTACT_ID = New Guid
            lblContact.Text = ""
        ElseIf conMenuStrip.SourceControl.Equals(lblServisniNalog) Then
            m_Bill.SERVICE_NALOG_ID = 0
            lblServisniNalog.Text = ""
        ElseIf conMenuStrip.SourceControl.Equals(lblSellerOrder) Then
            m_Bill.SO_ID = 0
            lblSellerOrder.Text = ""
        ElseIf conMenuStrip.SourceControl.Equals(lblProfitniCentar) Then
            m_Bill.PROFITNI_CENTAR_ID = 0
            lblProfitniCentar.Text = ""
        End If
    End Sub

#End Region

#Region "LOCAL FUNKCIONS"

#Region "TOP BAR"

    Private Sub btnListUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListUsers.Click
        Try
            Dim objFrm As New frm_BASE_UserList_1(True, True, False)
            If objFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only a positive user ID is taken. The chosen name and ID go to both the bill and
                ' the label.
                If objFrm.CHOSED_USER_ID > 0 Then
                    m_Bill.USER_FACTURED = objFrm.CHOSED_USER
                    lblUserFactured.Text = objFrm.CHOSED_USER
                    m_Bill.USR_ID_FACTURED = objFrm.CHOSED_USER_ID
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub lblUserResponsable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUserFactured.Click
        Try
            ShowUserDetail(m_Bill.USR_ID_FACTURED)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' A positive ID replaces the payment type's name, ID and fiscal sign; the sign is written to
    ''' both PAYMENT_TYPE_FISKAL_SIGN and Fisk_fis_np. In mode 3 the label is styled as a link for
    ''' multi-payment types and as a plain value otherwise. ID -1 opens the money connector instead.
    ''' </summary>
    Private Sub btnListPaymentType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListPaymentType.Click

        Try
            Dim bChoseNew As Boolean = False
            Dim objFrm As New frm_BASE_PaymentTypeista(True, False, False, False, True)
            If objFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If objFrm.CHOSED_PT_ID > 0 Then
                    m_Bill.PAYMENT_TYPE = objFrm.CHOSED_PT_NAME
                    lblPaymentType.Text = objFrm.CHOSED_PT_NAME
                    m_Bill.PAYMENT_TYPE_ID = objFrm.CHOSED_PT_ID
                    m_Bill.PAYMENT_TYPE_FISKAL_SIGN = objFrm.CHOSED_PT_FISKAL_SIGN
                    m_Bill.Fisk_fis_np = objFrm.CHOSED_PT_FISKAL_SIGN

                    bChoseNew = True
                    If m_mode = 3 Then
                        If GetPayment_OpenMultiPaymentOption_ByID(m_Bill.PAYMENT_TYPE_ID) Then
                            SET_GUI_LABEL_LINK(lblPaymentType, False)
                        Else
                            SET_GUI_LABEL_VALUE(lblPaymentType, False)
                        End If
                    End If
                ElseIf objFrm.CHOSED_PT_ID = -1 Then
                    ' The amount passed on is dTotal - dAvans + dPDV + PP_IZNOS + dPN, rounded to
                    ' 2 places. For example, 100 - 20 + 25 + 0 + 0 = 105.
                    Dim dUplacen As Double = (dTotal - dAvans + dPDV + m_Bill.PP_IZNOS + dPN)
                    dUplacen = Math.Round(dUplacen, 2)

                    Dim frm_MONRY As New frm_MONRY_CONNECTOR(2, dUplacen, m_Bill, 0, Nothing)
                    frm_MONRY.ShowDialog()
                    lblPaymentType.Text = m_Bill.PAYMENT_TYPE
                    frm_MONRY.Dispose()
                End If
            End If
            ' The label is rebuilt even when the dialog was cancelled.
            SetNacinePlacanja()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the payment summary label. It stays empty unless RCPT_NP_HZZO_ID is set. For a
    ''' multi-payment type it joins each part with a non-zero ID as "name: amount", separated by
    ''' spaces. For any other type it shows the type name, or NERASPOREĐENO when no type is set.
    ''' </summary>
    Sub SetNacinePlacanja()
        Dim sRet As String = ""
        Try
            If G_Postavke_DB.RCPT_NP_HZZO_ID <> 0 Then
                If GetPayment_OpenMultiPaymentOption_ByID(m_Bill.PAYMENT_TYPE_ID) Then
                    If m_Bill.BL_NP1_ID <> 0 Then
                        sRet = m_Bill.BL_NP1_NAZIV & ": " & DoubleToString(m_Bill.BL_TOTAL1)
                    End If
                    If m_Bill.BL_NP2_ID <> 0 Then
                        If sRet.Trim = "" Then
                            sRet = m_Bill.BL_NP2_NAZIV & ": " & DoubleToString(m_Bill.BL_TOTAL2)
                        Else
                            sRet &= " " & m_Bill.BL_NP2_NAZIV & ": " & DoubleToString(m_Bill.BL_TOTAL2)
                        End If
                    End If
                    If m_Bill.BL_NP3_ID <> 0 Then
                        If sRet.Trim = "" Then
                            sRet = m_Bill.BL_NP3_NAZIV & ": " & DoubleToString(m_Bill.BL_TOTAL3)
                        Else
                            sRet &= " " & m_Bill.BL_NP3_NAZIV & ": " & DoubleToString(m_Bill.BL_TOTAL3)
                        End If
                    End If
                    ' The unallocated remainder is dTotal - dAvans minus the three part totals,
                    ' rounded to 2 places. For example, with dTotal 150, dAvans 0 and parts of 100
                    ' and 30, it is 20. Unlike the amount in btnListPaymentType_Click, this
                    ' formula does not include dPDV.
                    Dim diff As Double = dTotal - dAvans - (m_Bill.BL_TOTAL3 + m_Bill.BL_TOTAL2 + m_Bill.BL_TOTAL1)
                    diff = Math.Round(diff, 2)
                    If diff <> 0 Then
                        If sRet.Trim = "" Then
                            sRet = "NERASPOREĐENO: " & DoubleToString(diff)
                        Else
                            sRet &= " " & "NERASPOREĐENO: " & DoubleToString(diff)
                        End If
                    End If
                Else
                    If m_Bill.PAYMENT_TYPE_ID = 0 Then
                        sRet = "NERASPOREĐENO"
                    Else
                        sRet = m_Bill.PAYMENT_TYPE
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
        ' Exceptions are ignored, so the label gets whatever text was built before the failure.
        lbl_PLACANJA.Text = sRet
    End Sub
#End Region

#Region "GRID"


    Private Sub btnGridSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGridSettings.Click

        Try
            Dim frm As New frm_GRID_SETTINGS(False)
            ' The grid appearance is reapplied only when the settings dialog returns OK.
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then SetDataGridAppearence()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnPlacanja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlacanja.Click

        Try
            Dim frm As New frm_FIN_ZatvaranjaLista(m_Bill)
            frm.ShowDialog()
            ' The bill is reloaded only when the payments list reports a change, and ISChanged is
            ' set for the caller.
            If frm.IsChanged Then
                ISChanged = True
                RefreshData()
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    Private Sub btnSendMail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSendMail.Click
        Try

            Dim rptRep As New LocalReport
            Dim frmRep As New frm_Report
            Dim bPrintEUR As Boolean = False

            ' The EUR version is printed when EUR bills are enabled and the company's country is
            ' non-blank and, after trimming and upper-casing, not HRVATSKA. It is always switched
            ' off when the base currency is already EUR.
            If G_Postavke_DB.FIN_HAVE_EUR_BILL_PONUDA Then
                If m_Bill.COMPANY_COUNTRY.Trim <> "" Then
                    If m_Bill.COMPANY_COUNTRY.Trim.ToUpper <> "HRVATSKA" Then
                        bPrintEUR = True
                    End If
                End If
            End If
            If G_Postavke_DB.BASE_VALUTA_ISO = "EUR" Then bPrintEUR = False

            If frmRep.FIN_ISPIS_Racun(rptRep, m_Bill, bPrintEUR, False, False) Then
                Dim sFolder As String = System.IO.Path.GetTempPath()

                Dim objPrintReport As New BASE_PrintReport
                ' The report is written to the temp folder, and the attachment path below expects
                ' it there as DisplayName plus ".PDF", with backslashes doubled before it is
                ' attached.
                objPrintReport.PrintReport(rptRep, 0, sFolder, "")


                Dim PDF_file_path As String = ""
                PDF_file_path = sFolder & rptRep.DisplayName & ".PDF"
                PDF_file_path = PDF_file_path.Replace("\", "\\")


                Dim objMail = New BASE_MAPI
                objMail.AddAttachment(PDF_file_path)
                Dim sMailRecipientTo As String = m_Bill.GetBillMail
                ' A recipient is added only when the bill has a mail address. The mail window
                ' opens either way, with the bill's subject and message.
                If Not sMailRecipientTo.Equals("") Then
                    objMail.AddRecipientTo(sMailRecipientTo)
                End If
                objMail.SendMailPopup(m_Bill.GetBill_EMAIL_SUBJECT(), m_Bill.GetBill_EMAIL_Message())

            End If




        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' The button and F3 both open the article list with search field 3, an empty search text and
    ''' no exit after selection.
    ''' </summary>
    Private Sub btnArticleList_Click(sender As Object, e As EventArgs) Handles btnArticleList.Click

        Try
            OpenArticalList(False, 3, "")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The article list form is created on first use and reused afterwards. Later calls only reset
    ''' its filter, search text, exit flag and type. ART_LIST_SHOW_FIRST reaches only the
    ''' constructor and is cleared after the first show.
    ''' </summary>
    Private Sub OpenArticalList(Optional ExitAfterSelect As Boolean = False, Optional iSearchFild As Integer = 3, Optional sSearchTxt As String = "")
        Try

            Dim iTYPE_ID As Integer = 4
            If m_FRM_LIST_ARTICALS Is Nothing Then
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(iTYPE_ID, False, grdStavke.DisplayLayout.Override.AllowAddNew <> Infragistics.Win.UltraWinGrid.AllowAddNew.Yes, -1, False, False, ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt, True, "", True, 2, False)
            Else
                m_FRM_LIST_ARTICALS.SetTXT_Filter(sSearchTxt, False, grdStavke.DisplayLayout.Override.AllowAddNew <> Infragistics.Win.UltraWinGrid.AllowAddNew.Yes, ExitAfterSelect, iTYPE_ID)
            End If

            m_FRM_LIST_ARTICALS.ShowDialog()

            ' The products value list is reloaded when the list form reports changes.
            If m_FRM_LIST_ARTICALS.ISChanged Then
                LoadProductsValueList()
            End If

            ART_LIST_SHOW_FIRST = False

            ' Focus moves only when the add row is fixed on top. When the list closes after a
            ' selection, focus goes to PRICE if the article value list is not used and price focus
            ' and price changes are both allowed. Otherwise it goes to the amount cell when
            ' KOLICINA_ON_ENTER_PRESS is on, and to the add row in all remaining cases.
            If grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop Then
                If grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop Then
                    If ExitAfterSelect Then
                        If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then 'jeli je liste je koristi
                            If G_Postavke_LOCAL.FOCUS_PRICE_NO_VALUE_LIST And G_Postavke_DB.FIN_ALLOW_PRICE_CHANGE Then
                                grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("PRICE")
                                grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                                grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
                            Else
                                EnterEditModeOnAddRow()
                            End If
                        Else
                            If varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS Then
                                If G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_BILL Then
                                    grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("PAK_NUM")
                                Else
                                    grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                                End If
                                grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                                grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
                            Else
                                EnterEditModeOnAddRow()
                            End If
                        End If
                    Else
                        EnterEditModeOnAddRow()
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
