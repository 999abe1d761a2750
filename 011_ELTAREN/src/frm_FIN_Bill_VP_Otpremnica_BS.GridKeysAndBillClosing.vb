' Handles keyboard movement in the item grid grdStavke, the bill closing sequence and the form's
' toolbar and context-menu actions. All of it works on the shared bill object m_Bill and on the
' form mode m_mode, which decides whether Tab, clearing links and closing are allowed and which
' closing path runs. Closing goes through StartOption_ZAKLJUCIVANJE_RACUNA, which first commits
' the grid, then runs checks in a fixed order, then saves (inserting and fiscalizing in mode 3,
' updating otherwise) and reloads the form through LoadData. The payment handlers change payment
' fields on m_Bill and then rebuild the payment summary label with SetNacinePlacanja.
Option Strict Off
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinSchedule
Imports DRATATO
Imports DRATATO.mod_Language
Imports DRATATO.mod_Global

Partial Public Class frm_FIN_Bill_VP_Otpremnica_BS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Report form whose rptViewer.LocalReport is saved by bwFileSave_DoWork, so it must hold a
    ''' rendered report before that worker starts; if it is Nothing, the resulting exception is
    ''' caught there and shown.
    ''' </summary>
    Private m_frmRep As frm_Report


    ''' <summary>
    ''' Does nothing unless both a row and a cell are active, so every branch below may read
    ''' ActiveCell.Column.Key. Keys it takes over set e.Handled = True, and each such move ends by
    ''' leaving edit mode, so the new cell is selected rather than edited.
    ''' </summary>
    Private Sub grdStavke_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles grdStavke.KeyDown

        If Not grdStavke.ActiveRow Is Nothing Then
            If grdStavke.ActiveCell Is Nothing Then
                Exit Sub
            End If

            ' In the OPIS column every key except Tab is left to the cell's own editor, so Enter
            ' and the arrows keep their normal text-editing behaviour there.
            If grdStavke.ActiveCell.Column.Key = "OPIS" Then
                If Not e.KeyCode = Keys.Tab Then
                    e.Handled = False
                    Exit Sub
                End If
            End If

            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                ' Enter on the DELETE column only flags the row through its DELETED cell and
                ' recalculates totals; the row stays in the grid.
                If grdStavke.ActiveCell.Column.Key = "DELETE" Then
                    grdStavke.ActiveRow.Cells("DELETED").Value = True
                    Recalculate_Bill()
                    grdStavke.Focus()
                Else
                    ' With KOLICINA_ON_ENTER_PRESS on, Enter in a name, code or barcode column
                    ' jumps within the same row to PAK_NUM when packages are shown, or else to
                    ' QUANTITY; otherwise Enter moves one cell down.
                    If (grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Or grdStavke.ActiveCell.Column.Key = "ART_BAR_KOD") And varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS Then
                        grdStavke.Focus()
                        If G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_BILL Then
                            grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("PAK_NUM")
                        Else
                            grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                        End If

                        ' Entering and at once leaving edit mode leaves the target cell active but
                        ' not being edited.
                        grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)


                        grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
                    Else
                        Me.grdStavke.PerformAction(UltraGridAction.BelowCell)
                        Me.grdStavke.PerformAction(UltraGridAction.ExitEditMode)
                        ' If moving down lands on the grid's add row, entry of a new item line
                        ' starts right away.
                        If Me.grdStavke.ActiveRow.IsAddRow Then EnterEditModeOnAddRow()
                    End If
                End If

            ElseIf e.KeyCode = Keys.Down Then
                ' In NAZIV and CODE the arrow keys go to the cell's editor; in all other columns
                ' they move one cell down or up.
                If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                    e.Handled = False
                    Exit Sub

                End If
                e.Handled = True
                Me.grdStavke.PerformAction(UltraGridAction.BelowCell)
                Me.grdStavke.PerformAction(UltraGridAction.ExitEditMode)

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
                ' Left and Right follow the grid's tab order rather than column position, so they
                ' skip the same cells that Tab skips.
                grdStavke.PerformAction(UltraGridAction.NextCellByTab)
                grdStavke.PerformAction(UltraGridAction.ExitEditMode)

            ElseIf e.KeyCode = Keys.Left Then

                e.Handled = True
                grdStavke.PerformAction(UltraGridAction.PrevCellByTab)
                grdStavke.PerformAction(UltraGridAction.ExitEditMode)

            ElseIf e.KeyCode = Keys.Tab Then
                ' In mode 2, Tab is not handled here and keeps its default behaviour.
                If m_mode = 2 Then Exit Sub
                e.Handled = True
                grdStavke.PerformAction(UltraGridAction.NextCellByTab)
                grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                Dim CELL As UltraGridCell = grdStavke.ActiveCell
                ' Keeps tabbing forward until a cell actually enters edit mode, so cells that
                ' refuse editing are skipped. The loop ends when there is no active cell or when
                ' NextCellByTab returns False at the end of the tab order.
                Do While Not (CELL Is Nothing)
                    If CELL.IsInEditMode = False Then
                        If Not grdStavke.PerformAction(UltraGridAction.NextCellByTab) Then
                            Exit Do
                        End If
                        grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                        CELL = grdStavke.ActiveCell
                    Else
                        Exit Do
                    End If
                Loop
            End If
        End If


    End Sub

    ''' <summary>
    ''' Runs on the BackgroundWorker thread and saves the report only when FIN_BILL_PATH is not
    ''' blank after trimming.
    ''' </summary>
    Private Sub bwFileSave_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwFileSave.DoWork
        Try
            If G_Postavke_DB.FIN_BILL_PATH.Trim <> "" Then
                Dim cpp As New BASE_PrintReport
                cpp.Save(m_frmRep.rptViewer.LocalReport, 1, G_Postavke_DB.FIN_BILL_PATH, False)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnCoppy_Click(sender As System.Object, e As System.EventArgs) Handles btnCoppy.Click
        Try

            ' The copy is made only if CanEdit_BILLS allows it; the flags passed differ from the
            ' edit button's call.
            If Not CanEdit_BILLS(m_Bill, False, True) Then Exit Sub
            DuplicateBill(m_Bill)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        StartOption_ZAKLJUCIVANJE_RACUNA()
    End Sub

    ''' <summary>
    ''' Closing order matters: year lock, grid commit, SetData, stock and margin check, field
    ''' validation, empty-bill check, then saving. Any failed step exits before anything is stored.
    ''' Work done after saving, such as the advance-payment link, reload and eRačun prompt, runs for
    ''' both saving paths.
    ''' </summary>
    Public Sub StartOption_ZAKLJUCIVANJE_RACUNA()
        Try
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(DRATATO.mod_Language.modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            ' Moving the active cell down ends any edit still in progress, so the typed value is
            ' in the row before SetData reads the grid.
            grdStavke.PerformAction(UltraGridAction.BelowCell)
            If Not SetData() Then Exit Sub
            If G_Postavke_DB.FIN_CHECK_STANJE_VP Then
                ' Only the frm_FIN_RUC object's flags are used: m_IS_COUNT_OK and m_IS_MARZA_OK
                ' are read right after construction and the form is never shown.
                Dim frm As New frm_FIN_RUC(m_Bill, True, False, True)
                If Not frm.m_IS_COUNT_OK Then
                    MessageBox.Show("Postoje artikli s nedovoljnim stanjem na skladištu." + vbNewLine + "Prilagodite količine na računu onima na skladistu!", "Info", MessageBoxButtons.OK)
                    Exit Sub
                End If

                ' A negative margin blocks closing only if the local alert setting is on and the
                ' user then answers No; a stock shortage always blocks closing.
                If Not frm.m_IS_MARZA_OK And G_Postavke_LOCAL.ALERT_NEGATIVNA_MARZA Then
                    Dim msgImput As Integer = MessageBox.Show("Postoje artikli s negativnom zaračunatom maržom na skladištu!" + vbNewLine + " Želite li nastaviti s zaključivanjem računa?", "Upit", MessageBoxButtons.YesNo)
                    If msgImput = Windows.Forms.DialogResult.No Then Exit Sub
                End If
            End If


            If Not ValidateFields() Then
                ' After a failed validation an Enter keystroke is queued to the focused control
                ' before leaving.
                SendKeys.Send("{ENTER}")
                Exit Sub
            End If

            ' A bill with no rows in dtImput is never saved.
            If m_Bill.dtImput.Rows.Count = 0 Then
                MessageBox.Show(mod_Language.str_pageKonobarTouch_Msg_NoArticles, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_mode = 3 Then

                ' For a multi-payment type, the split dialog must end with OK. If only one of the
                ' three totals is non-zero, that slot's ID becomes the bill's payment type.
                ' Example: totals 100, 0, 0 select BL_NP1_ID; totals 60, 40, 0 keep the current
                ' ID. All three being zero also matches the first branch.
                If GetPayment_OpenMultiPaymentOption_ByID(m_Bill.PAYMENT_TYPE_ID) Then
                    Dim frm As New frm_FIN_PaymentTypeMulty(m_Bill)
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

                Dim USR As New BASE_User(m_Bill.USR_ID_FACTURED)


                ' In mode 3 the bill is inserted and fiscalized before IsAlowedToCloseBill is
                ' asked, so a message from that check stops the remaining steps after the insert
                ' has already happened.
                If Not InsertAndFiskalBill(m_Bill, False) Then
                    Exit Sub
                End If

                Dim msg As String = IsAlowedToCloseBill(m_Bill)
                If msg <> "" Then
                    MessageBox.Show(msg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' The refund form opens only when POVRAT_NOVCA is on and the payment's fiscal sign
                ' is exactly "G".
                If varConfig_FISKALIZACIJA.POVRAT_NOVCA Then
                    If m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "G" Then
                        Dim frm As New frm_FIN_PovratNovca(m_Bill)
                        frm.ShowDialog()
                        frm.Dispose()
                    End If
                End If

                ' Opens the cash drawer by calling the drawer handler directly; the handler
                ' ignores its arguments, so passing Nothing is enough.
                If varConfig_FISKALIZACIJA.AUTO_LADICA_OPEN Then btnLadica_Click(Nothing, Nothing)

            Else

                ' In every mode other than 3, closing only updates the existing bill, with no
                ' insert, fiscalization or drawer step.
                m_Bill.Update()
            End If

            ' Advance-payment references are checked only for bills with a company, fiscal sign
            ' "T", and a bill type other than 2 or 5.
            If m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
                If Not (m_Bill.BILL_TYPE_ID = 2 Or m_Bill.BILL_TYPE_ID = 5) Then
                    m_Bill.CheckOpenAvans_and_upadte_reference()
                End If
            End If

            ' Marks the form as changed for its caller and reloads the saved bill so the form
            ' shows the stored state.
            ISChanged = True
            LoadData(m_Bill)
            ' The eRačun question appears only when all of these hold: the document date is on or
            ' after G_DATE_FISKAL2, there is a company, the fiscal sign is "T", eRačun is enabled,
            ' BL_FISK2_ID is empty, and BS_ID is not 10, 11 or 16.
            If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 Then
                If m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
                    If G_Postavke_DB.FIN_HAVE_ERACUN Then
                        If m_Bill.BL_FISK2_ID = "" Then

                            If m_Bill.BS_ID <> 10 And m_Bill.BS_ID <> 11 And m_Bill.BS_ID <> 16 Then
                                Dim msgInput As Integer = MessageBox.Show("Želite li pokrenuti opciju slanja eRačuna?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                If msgInput = Windows.Forms.DialogResult.Yes Then
                                    btn_eRacun_Click(Nothing, Nothing)
                                End If
                            End If
                        End If
                    End If
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Has no Handles clause; it is reached by direct calls such as the one after closing.
    ''' </summary>
    Private Sub btnLadica_Click(sender As Object, e As EventArgs)

        Try

            Dim prt As New cls_prt_pos_printer(varConfig_InfoObjPrintMain)
            prt.PRINT__LADICA()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try

    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Reapplies the company's automatic discount, special price list and payment delay before
    ''' switching the form to mode 1.
    ''' </summary>
    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        If Not CanEdit_BILLS(m_Bill, True, True) Then Exit Sub

        SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Bill.COMPANY_ID, m_COMPANY_ODGODA)
        SetMode(1, Nothing)

    End Sub

    ''' <summary>
    ''' In mode 1, Cancel drops unsaved edits by reloading the bill; in any other mode it closes the
    ''' form.
    ''' </summary>
    Private Sub btnCancel_Click_1(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        If m_mode = 1 Then
            RefreshData()
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds a new FIN_Bill from the current ID and loads it instead of reusing the m_Bill object
    ''' as it stands.
    ''' </summary>
    Public Sub RefreshData()
        Try
            LoadData(New FIN_Bill(m_Bill.ID))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Shared by two menu items; it copies the text of whichever control opened the owning
    ''' ContextMenuStrip, and any failure is silently ignored.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim tsi As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            Dim cms As ContextMenuStrip = DirectCast(tsi.Owner, ContextMenuStrip)

            Clipboard.SetDataObject(cms.SourceControl.Text, False)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Clears the link belonging to the label that opened the menu; nothing is cleared in mode 2.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CancelToolStripMenuItem.Click

        If m_mode = 2 Then Exit Sub

        Dim tsi As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        Dim cms As ContextMenuStrip = DirectCast(tsi.Owner, ContextMenuStrip)

        If cms.SourceControl.Equals(Me.lblCompany) Then
            ' Clearing the company also resets its discount and price list, so later line prices
            ' stop using them.
            m_Bill.COMPANY_ID = Nothing
            m_COMPANY_RABAT = 0
            m_dt_CompanyCjenik = Nothing
            lblCompany.Text = ""

        ElseIf cms.SourceControl.Equals(Me.lblContact) Then
            m_Bill.CONTACT_ID = Nothing
            lblContact.Text = ""
        ElseIf cms.SourceControl.Equals(Me.lblServisniNalog) Then
            m_Bill.SERVICE_NALOG_ID = Nothing
            lblServisniNalog.Text = ""
        ElseIf cms.SourceControl.Equals(Me.lblSellerOrder) Then
            m_Bill.SO_ID = Nothing
            lblSellerOrder.Text = ""
        ElseIf cms.SourceControl.Equals(Me.lblProfitniCentar) Then
            m_Bill.PROFITNI_CENTAR_ID = Nothing
            lblProfitniCentar.Text = ""
        End If


    End Sub

    ''' <summary>
    ''' A choice is applied only for a positive user ID; the name on the bill, the label and the ID
    ''' are set together so they stay consistent.
    ''' </summary>
    Private Sub btnListUsers_Click(sender As System.Object, e As System.EventArgs) Handles btnListUsers.Click
        Try
            Dim frm As New DRATATO.frm_BASE_UserList_1(True, True, False)

            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_USER_ID > 0 Then
                    m_Bill.USER_FACTURED = frm.CHOSED_USER
                    lblUserFactured.Text = frm.CHOSED_USER
                    m_Bill.USR_ID_FACTURED = frm.CHOSED_USER_ID
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblUserResponsable_Click(sender As System.Object, e As System.EventArgs) Handles lblUserFactured.Click
        Try
            DRATATO.mod_Functions.ShowUserDetail(m_Bill.USR_ID_FACTURED)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' SetNacinePlacanja runs after the dialog however it ends, so the summary label is refreshed
    ''' even on cancel.
    ''' </summary>
    Private Sub btnListPaymentType_Click(sender As System.Object, e As System.EventArgs) Handles btnListPaymentType.Click
        Try
            Dim bChoosed As Boolean = False
            Dim frm As New DRATATO.frm_BASE_PaymentTypeista(True, False, False, False, True)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_PT_ID > 0 Then
                    m_Bill.PAYMENT_TYPE = frm.CHOSED_PT_NAME
                    lblPaymentType.Text = frm.CHOSED_PT_NAME
                    m_Bill.PAYMENT_TYPE_ID = frm.CHOSED_PT_ID
                    ' The chosen fiscal sign is stored in both sign fields; the closing and eRačun
                    ' checks read PAYMENT_TYPE_FISKAL_SIGN.
                    m_Bill.PAYMENT_TYPE_FISKAL_SIGN = frm.CHOSED_PT_FISKAL_SIGN
                    m_Bill.Fisk_fis_np = frm.CHOSED_PT_FISKAL_SIGN
                    bChoosed = True

                    ' In mode 3 the label is styled as a link for multi-payment types and as a
                    ' plain value otherwise.
                    If m_mode = 3 Then
                        If DRATATO.mod_Functions.GetPayment_OpenMultiPaymentOption_ByID(m_Bill.PAYMENT_TYPE_ID) Then
                            DRATATO.mod_GUI.SET_GUI_LABEL_LINK(lblPaymentType, False)
                        Else
                            DRATATO.mod_GUI.SET_GUI_LABEL_VALUE(lblPaymentType, False)
                        End If
                    End If

                ElseIf frm.CHOSED_PT_ID = -1 Then '-------- SET CASA
                    Dim UKUPNA_BRUTO_CIJENA_3 As Double = System.Math.Round(dTotal - dAvans + dPDV + m_Bill.PP_IZNOS + dPN, 2)

                    Dim frm_novac As New frm_MONRY_CONNECTOR(2, UKUPNA_BRUTO_CIJENA_3, m_Bill, 0, Nothing)
                    frm_novac.ShowDialog()
                    lblPaymentType.Text = m_Bill.PAYMENT_TYPE
                    frm_novac.Dispose()
                End If
            End If

            SetNacinePlacanja()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the payment summary text, and it stays empty unless RCPT_NP_HZZO_ID is non-zero. For
    ''' multi-payment types it lists "name: amount" for each slot with a non-zero ID, separated by
    ''' spaces, then any unallocated rest. Otherwise it shows the payment name, or NERASPOREĐENO
    ''' when no payment type is set.
    ''' </summary>
    Public Sub SetNacinePlacanja()
        Dim R As String = ""
        Try
            If G_Postavke_DB.RCPT_NP_HZZO_ID <> 0 Then
                If GetPayment_OpenMultiPaymentOption_ByID(m_Bill.PAYMENT_TYPE_ID) Then
                    If m_Bill.BL_NP1_ID <> 0 Then R = m_Bill.BL_NP1_NAZIV + ": " + DoubleToString(m_Bill.BL_TOTAL1)
                    If m_Bill.BL_NP2_ID <> 0 Then
                        If R.Trim = "" Then
                            R = m_Bill.BL_NP2_NAZIV + ": " + DoubleToString(m_Bill.BL_TOTAL2)
                        Else
                            R = R + " " + m_Bill.BL_NP2_NAZIV + ": " + DoubleToString(m_Bill.BL_TOTAL2)
                        End If
                    End If
                    If m_Bill.BL_NP3_ID <> 0 Then
                        If R.Trim = "" Then
                            R = m_Bill.BL_NP3_NAZIV + ": " + DoubleToString(m_Bill.BL_TOTAL3)
                        Else
                            R = R + " " + m_Bill.BL_NP3_NAZIV + ": " + DoubleToString(m_Bill.BL_TOTAL3)
                        End If
                    End If

                    ' The unallocated rest is dTotal − dAvans minus the three slot totals, rounded
                    ' to 2 decimals. Example: dTotal 100, dAvans 0, slots 60, 30 and 0 leave 10,
                    ' which is appended.
                    Dim NERASPOREDJENO As Double = dTotal - dAvans - (m_Bill.BL_TOTAL3 + m_Bill.BL_TOTAL2 + m_Bill.BL_TOTAL1)
                    NERASPOREDJENO = System.Math.Round(NERASPOREDJENO, 2)
                    If NERASPOREDJENO <> 0 Then
                        If R.Trim = "" Then
                            R = "NERASPOREĐENO: " + DoubleToString(NERASPOREDJENO)
                        Else
                            R = R + " NERASPOREĐENO: " + DoubleToString(NERASPOREDJENO)
                        End If

                    End If

                Else
                    If m_Bill.PAYMENT_TYPE_ID = 0 Then
                        R = "NERASPOREĐENO"
                    Else
                        R = m_Bill.PAYMENT_TYPE
                    End If

                End If
            End If

        Catch ex As Exception

        End Try
        ' Exceptions are swallowed, so the label receives whatever text was built before the
        ' failure.
        lbl_PLACANJA.Text = R
    End Sub
    Private Sub btnGridSettings_Click(sender As System.Object, e As System.EventArgs) Handles btnGridSettings.Click
        Try
            Dim frm As New frm_GRID_SETTINGS(False)
            ' Grid appearance is reapplied only when the settings dialog returns OK.
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                SetDataGridAppearence()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPlacanja_Click(sender As System.Object, e As System.EventArgs) Handles btnPlacanja.Click
        Try
            Dim frm As New frm_FIN_ZatvaranjaLista(m_Bill)

            frm.ShowDialog()
            ' The bill is reloaded only when the payments dialog reports a change, and that also
            ' marks this form as changed.
            If frm.IsChanged Then
                ISChanged = True
                RefreshData()

            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub
    Private Sub btnSendMail_Click(sender As System.Object, e As System.EventArgs) Handles btnSendMail.Click
        Try
            Dim LR As New Microsoft.Reporting.WinForms.LocalReport
            Dim frm As New frm_Report


            ' The EUR layout is used when EUR bills are enabled and the company country is set and
            ' is not HRVATSKA, ignoring case and spaces; a base currency of EUR always turns it
            ' off.
            Dim bUseEURRacun As Boolean = False
            If G_Postavke_DB.FIN_HAVE_EUR_BILL_PONUDA Then
                If Not m_Bill.COMPANY_COUNTRY.Trim = "" Then
                    If Not m_Bill.COMPANY_COUNTRY.Trim.ToUpper = "HRVATSKA" Then
                        bUseEURRacun = True
                    End If

                End If
            End If
            If G_Postavke_DB.BASE_VALUTA_ISO = "EUR" Then bUseEURRacun = False

            If frm.FIN_ISPIS_Racun(LR, m_Bill, bUseEURRacun, False, False) = True Then
                Dim lPATH As String = System.IO.Path.GetTempPath()

                ' SAVE TO TEMP FILE
                Dim cpp As New BASE_PrintReport
                ' The report is rendered into the temp folder, and the attachment path is rebuilt
                ' from that folder plus LR.DisplayName and ".PDF", so both must give the same file
                ' name.
                cpp.PrintReport(LR, 0, lPATH, "")

                lPATH = lPATH & LR.DisplayName & ".PDF"
                lPATH = lPATH.Replace("\", "\\")
                Dim MAPI As New BASE_MAPI
                MAPI.AddAttachment(lPATH)
                ' The recipient, subject and body all come from m_Bill, and the mail is only
                ' opened in a popup, not sent directly.
                MAPI.AddRecipientTo(m_Bill.GetBillMail)


                MAPI.SendMailPopup(m_Bill.GetBill_EMAIL_SUBJECT, m_Bill.GetBill_EMAIL_Message)

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the article list with fixed arguments; any failure is shown as a message.
    ''' </summary>
    Private Sub btnArticleList_Click(sender As System.Object, e As System.EventArgs) Handles btnArticleList.Click
        Try

            OpenArticalList(False, 3, "")

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class
