' Edits, saves, reverses (storno), prints and mails an advance-payment bill held in m_Bill, the
' bill this form shows. Field edits and pick-list dialogs write straight into m_Bill.
' btnSave_Click validates the bill and copies the controls into it. It then either inserts and
' fiscalises a new bill (mode 3) or updates an existing one, and reloads the form. CalculateAvans
' keeps the net, VAT and total boxes consistent with d_pdv and stores the gross in m_dTotalAVANS,
' which the payment connector later receives. StornAvans turns the form into a new mode-3 bill
' that mirrors a given bill with negated amounts, and the print, preview and mail handlers run
' only on a bill that has been loaded in mode 2.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Log
Imports DRATATO.mod_Language
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.mod_DB
Imports DRATATO.frm_BASE_CompanyList
Imports DRATATO.frm_BASE_Izvjestaj
Imports DRATATO.mod_ColumnChooser
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Reporting.WinForms
Partial Public Class frm_FIN_Avans
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True whenever the bill is saved or its payments change, so a caller can tell after
    ''' the form closes that its data must be reloaded.
    ''' </summary>
    Public ISChanged As Boolean = False
    ''' <summary>
    ''' Re-entry guard for CalculateAvans: while it rewrites the three amount boxes, a nested call
    ''' does nothing.
    ''' </summary>
    Private m_bussy As Boolean = False

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' In a closed business year no document may be saved, so the handler stops before
            ' touching m_Bill.
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The document date is copied before validation, so ValidateFields and SetData see the
            ' date picked on screen.
            m_Bill.DATE_DOCUMENT = CDate(dtDateDocument.Value)
            If Not ValidateFields() Then Exit Sub
            If Not SetData() Then Exit Sub

            ' Mode 3 is the creation mode that StornAvans also sets; any other mode only updates
            ' the existing record at the Else branch.
            If m_mode = 3 Then
                ' A non-empty message from IsAlowedToCloseBill blocks the insert and is shown as
                ' is.
                Dim sMessage As String = IsAlowedToCloseBill(m_Bill)
                If sMessage <> "" Then
                    MessageBox.Show(sMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                If Not InsertAndFiskalBill(m_Bill, False) Then Exit Sub
                ISChanged = True
                LoadData(m_Bill)

                ' Auto print-and-close runs if any one of the three local flags is set.
                ' MP_ISPIS_INDEX 0 and 1 both print the POS receipt, offer the cash-back dialog
                ' for payment sign "G" and open the drawer if so configured. Any other index skips
                ' those steps, but the form still closes.
                If G_Postavke_LOCAL.NALOG_AUTO_PRINT_AND_CLOSE Or G_Postavke_LOCAL.REZ_AUTO_PRINT_AND_CLOSE Or G_Postavke_LOCAL.MEM_AUTO_PRINT_AND_CLOSE Then
                    If varConfig_FISKALIZACIJA.MP_ISPIS_INDEX = 0 Then
                        btnPrint_POS_Click(Nothing, Nothing)
                        If varConfig_FISKALIZACIJA.POVRAT_NOVCA And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "G" Then
                            Dim frmPovrat As New frm_FIN_PovratNovca(m_Bill)
                            frmPovrat.ShowDialog()
                            frmPovrat.Dispose()
                        End If
                        If varConfig_FISKALIZACIJA.AUTO_LADICA_OPEN Then btnLadica_Click(Nothing, Nothing)
                    ElseIf varConfig_FISKALIZACIJA.MP_ISPIS_INDEX = 1 Then
                        btnPrint_POS_Click(Nothing, Nothing)
                        If varConfig_FISKALIZACIJA.POVRAT_NOVCA And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "G" Then
                            Dim frmPovrat As New frm_FIN_PovratNovca(m_Bill)
                            frmPovrat.ShowDialog()
                            frmPovrat.Dispose()
                        End If
                        If varConfig_FISKALIZACIJA.AUTO_LADICA_OPEN Then btnLadica_Click(Nothing, Nothing)
                    End If
                    ' Pending window messages are handled after printing and the dialogs, before
                    ' the form is closed.
                    Application.DoEvents()
                    btnClose_Click(Nothing, Nothing)
                End If
            Else
                m_Bill.Update()
            End If

            ' Marks the change and reloads the form from m_Bill, so the fields set by the insert
            ' or update are shown.
            ISChanged = True
            LoadData(m_Bill)

            ' The eRačun prompt appears only when every condition holds: the document is dated on
            ' or after G_DATE_FISKAL2, a company is set, the payment sign is "T" and the database
            ' has eRačun enabled. BL_FISK2_ID must also be empty, and the bill specification BS_ID
            ' must not be 10, 11 or 16.
            If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" And G_Postavke_DB.FIN_HAVE_ERACUN And m_Bill.BL_FISK2_ID = "" And m_Bill.BS_ID <> 10 And m_Bill.BS_ID <> 11 And m_Bill.BS_ID <> 16 Then
                If MessageBox.Show("Želite li pokrenuti opciju slanja eRačuna?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then btn_eRacun_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Has no Handles clause here. btnSave_Click calls it when AUTO_LADICA_OPEN is set, and it
    ''' sends PRINT__LADICA to a POS printer built from varConfig_InfoObjPrintMain.
    ''' </summary>
    Private Sub btnLadica_Click(sender As Object, e As EventArgs)
        Try
            Dim posPrinter As New cls_prt_pos_printer(varConfig_InfoObjPrintMain)
            posPrinter.PRINT__LADICA()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' Edit mode (1) is entered only if CanEdit_BILLS allows it; otherwise the form keeps its
        ' mode.
        If CanEdit_BILLS(m_Bill, True, True) = False Then Exit Sub
        SetMode(1)
    End Sub

    Private Sub btnCancel_Click_1(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' In edit mode, Cancel drops the unsaved changes by reloading the bill instead of closing
        ' the form.
        If m_mode = 1 Then
            RefreshData()
        Else
            Me.Close()
        End If
    End Sub

    Public Sub RefreshData()
        Try
            ' Replaces the in-memory bill with a new FIN_Bill built from the same ID, so any edits
            ' not yet saved are discarded.
            LoadData(New FIN_Bill(m_Bill.ID))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the text of whichever control opened the context menu. Passing False keeps the
    ''' clipboard data only while the application runs, and every error is silently ignored.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim menuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim menuStrip As ContextMenuStrip = CType(menuItem.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(menuStrip.SourceControl.Text, False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click
        ' Clearing a link is blocked in mode 2. The control that opened the menu decides which
        ' link of m_Bill is reset, and its label is emptied to match; the contact uses Guid.Empty
        ' and the other links use 0.
        If m_mode <> 2 Then
            Dim menuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim menuStrip As ContextMenuStrip = CType(menuItem.Owner, ContextMenuStrip)
            If menuStrip.SourceControl.Equals(lblCompany) Then
                m_Bill.COMPANY_ID = 0
                lblCompany.Text = ""
            ElseIf menuStrip.SourceControl.Equals(lblContact) Then
                m_Bill.CONTACT_ID = Guid.Empty
                lblContact.Text = ""
            ElseIf menuStrip.SourceControl.Equals(lblServisniNalog) Then
                m_Bill.SERVICE_NALOG_ID = 0
                lblServisniNalog.Text = ""
            ElseIf menuStrip.SourceControl.Equals(lblSellerOrder) Then
                m_Bill.SO_ID = 0
                lblSellerOrder.Text = ""
            ElseIf menuStrip.SourceControl.Equals(lblPonuda) Then
                m_Bill.OFFER_ID = 0
                lblPonuda.Text = ""
            ElseIf menuStrip.SourceControl.Equals(lblProfitniCentar) Then
                m_Bill.PROFITNI_CENTAR_ID = 0
                lblProfitniCentar.Text = ""
            ElseIf menuStrip.SourceControl.Equals(lblBillPaidBy) Then
                m_Bill.BL_ID_PAIDBYAVANS = 0
                lblBillPaidBy.Text = ""
            End If
        End If
    End Sub

    Private Sub btnListUsers_Click(sender As Object, e As EventArgs) Handles btnListUsers.Click
        Try
            Dim frmUsers As New frm_BASE_UserList_1(True, True, False)
            If frmUsers.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' A chosen user ID of 0 means no selection, so the bill keeps its current user.
                If frmUsers.CHOSED_USER_ID <> 0 Then
                    m_Bill.USER_FACTURED = frmUsers.CHOSED_USER
                    lblUserFactured.Text = frmUsers.CHOSED_USER
                    m_Bill.USR_ID_FACTURED = frmUsers.CHOSED_USER_ID
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblUserResponsable_Click(sender As Object, e As EventArgs) Handles lblUserFactured.Click
        Try
            ShowUserDetail(m_Bill.USR_ID_FACTURED)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListPaymentType_Click(sender As Object, e As EventArgs) Handles btnListPaymentType.Click
        Try
            Dim frmPaymentType As New frm_BASE_PaymentTypeista(True, False, False, False, True)
            If frmPaymentType.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' A positive ID copies the chosen payment type into m_Bill, and its fiscal sign
                ' goes into both PAYMENT_TYPE_FISKAL_SIGN and Fisk_fis_np.
                If frmPaymentType.CHOSED_PT_ID > 0 Then
                    m_Bill.PAYMENT_TYPE = frmPaymentType.CHOSED_PT_NAME
                    lblPaymentType.Text = frmPaymentType.CHOSED_PT_NAME
                    m_Bill.PAYMENT_TYPE_ID = frmPaymentType.CHOSED_PT_ID
                    m_Bill.PAYMENT_TYPE_FISKAL_SIGN = frmPaymentType.CHOSED_PT_FISKAL_SIGN
                    m_Bill.Fisk_fis_np = frmPaymentType.CHOSED_PT_FISKAL_SIGN
                ElseIf frmPaymentType.CHOSED_PT_ID = -1 Then
                    Dim frmConnector As New frm_MONRY_CONNECTOR(2, m_dTotalAVANS, m_Bill, 0, Nothing)
                    frmConnector.ShowDialog()
                    lblPaymentType.Text = m_Bill.PAYMENT_TYPE
                    frmConnector.Dispose()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' netto_SET chooses the input box: True derives gross from net, False derives net from gross.
    ''' VAT is always gross minus net, so net plus VAT equals gross exactly. Example at d_pdv 25:
    ''' net 100 gives gross 125.00 and VAT 25.00; gross 10.01 gives 10.01/1.25 = 8.008, so net 8.01
    ''' and VAT 2.00.
    ''' </summary>
    Public Sub CalculateAvans(ByVal netto_SET As Boolean)
        Try
            If m_Bill Is Nothing Then Exit Sub
            If m_bussy = False Then
                m_bussy = True
                Dim dValue_Netto As Double = 0
                Dim dValue_Bruto As Double = 0
                Dim dValue_PDV As Double = 0

                If netto_SET Then
                    ' Throws if the box does not hold a number; the Catch then shows the error and
                    ' clears m_bussy.
                    dValue_Netto = Math.Round(Double.Parse(Me.txtNETTO.Text), 2)
                    dValue_Bruto = Math.Round(dValue_Netto * (1 + d_pdv / 100), 2)
                    dValue_PDV = dValue_Bruto - dValue_Netto

                    Me.txtNETTO.Text = dValue_Netto.ToString("#,##0.00")
                    Me.txtPDV.Text = dValue_PDV.ToString("#,##0.00")
                    Me.txtTOTAL.Text = dValue_Bruto.ToString("#,##0.00")
                Else
                    dValue_Bruto = Math.Round(Double.Parse(Me.txtTOTAL.Text), 2)
                    dValue_Netto = Math.Round(dValue_Bruto / (1 + d_pdv / 100), 2)
                    dValue_PDV = dValue_Bruto - dValue_Netto

                    Me.txtNETTO.Text = dValue_Netto.ToString("#,##0.00")
                    Me.txtPDV.Text = dValue_PDV.ToString("#,##0.00")
                    Me.txtTOTAL.Text = dValue_Bruto.ToString("#,##0.00")

                End If
                ' The stored gross is what the payment connector receives in
                ' btnListPaymentType_Click.
                m_dTotalAVANS = dValue_Bruto
                m_bussy = False
            End If
        Catch ex As Exception
            ' The flag is reset here too, otherwise one bad input would block every later
            ' recalculation.
            m_bussy = False
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    Private Sub txtTOTAL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTOTAL.LostFocus
        ' The IsNumeric check keeps non-numeric text from reaching Double.Parse; the gross then
        ' drives the net.
        If IsNumeric(txtTOTAL.Text) Then CalculateAvans(False)
    End Sub

    Private Sub txtNETTO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNETTO.LostFocus
        ' Leaving the net box recalculates from the net instead.
        If IsNumeric(txtNETTO.Text) Then CalculateAvans(True)
    End Sub
    Private Sub txtNETTO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNETTO.TextChanged


    End Sub
    ''' <summary>
    ''' Builds a new reversing bill on this form. Clearing the controls and switching to mode 3 come
    ''' first, so the values copied from oBill are set on top of the cleared state. The reversal
    ''' links back to the source bill through BILLL_ID_STORNED.
    ''' </summary>
    Public Sub StornAvans(ByVal oBill As FIN_Bill)
        Try

            ClearControls()
            SetMode(3)
            Me.dtDateDocument.Value = Now
            ' Due date is today plus the database's FIN_BILL_VALUTA days; for example, 15 gives a
            ' date 15 days ahead.
            Me.dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
            Me.dtDateDelivered.Value = Now

            m_Bill.COMPANY_ID = oBill.COMPANY_ID
            m_Bill.CONTACT_ID = oBill.CONTACT_ID
            m_Bill.OFFER_ID = oBill.OFFER_ID
            m_Bill.OFFER_LABEL = oBill.OFFER_LABEL
            m_Bill.TAX_ID_AVANS = oBill.TAX_ID_AVANS
            m_Bill.TAX_AVANS = oBill.TAX_AVANS
            m_Bill.BILLL_ID_STORNED = oBill.ID
            m_Bill.SO_ID = oBill.SO_ID
            m_Bill.REZERVACIJA_ID = oBill.REZERVACIJA_ID
            m_Bill.SERVICE_NALOG_ID = oBill.SERVICE_NALOG_ID
            m_Bill.PROFITNI_CENTAR_ID = oBill.PROFITNI_CENTAR_ID
            m_Bill.PAYMENT_TYPE_ID = oBill.PAYMENT_TYPE_ID
            m_Bill.PAYMENT_TYPE_FISKAL_SIGN = oBill.PAYMENT_TYPE_FISKAL_SIGN
            m_Bill.BL_NP1_ID = oBill.BL_NP1_ID
            m_Bill.BL_NP2_ID = oBill.BL_NP2_ID
            m_Bill.BL_NP3_ID = oBill.BL_NP3_ID
            Me.lblPaymentType.Text = oBill.PAYMENT_TYPE

            ' The three payment-part totals are negated, so 300 becomes -300 while the
            ' payment-part IDs and names stay the same.
            m_Bill.BL_TOTAL1 = -(oBill.BL_TOTAL1)
            m_Bill.BL_TOTAL2 = -(oBill.BL_TOTAL2)
            m_Bill.BL_TOTAL3 = -(oBill.BL_TOTAL3)
            m_Bill.BL_NP1_NAZIV = oBill.BL_NP1_NAZIV
            m_Bill.BL_NP2_NAZIV = oBill.BL_NP2_NAZIV
            m_Bill.BL_NP3_NAZIV = oBill.BL_NP3_NAZIV


            lblCompany.Text = oBill.COMPANY_NAME
            lblContact.Text = oBill.CONTACT_NAME
            lblSellerOrder.Text = oBill.SO_LABEL
            lblServisniNalog.Text = oBill.SERVICE_NALOG_LABEL
            lblProfitniCentar.Text = oBill.PROFITNI_CENTAR
            ' The negated advance goes into the total box and CalculateAvans(False) derives the
            ' rest. For example, -125 at 25% gives net -100.00 and VAT -25.00, using whatever
            ' d_pdv holds at this point.
            txtTOTAL.Text = -oBill.AVANS

            CalculateAvans(False)
            Set_PDV_label(m_Bill.TAX_AVANS.ToString)
            txtDescription.Text = "Storno računa za predujam: " & oBill.BROJRACUNA
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnStorn_Click(sender As Object, e As EventArgs) Handles btnStorn.Click
        Try
            If CanEdit_BILLS(m_Bill, False, True) = False Then Exit Sub
            ' If a reversal already exists, the user can open it instead, so a bill is never
            ' reversed twice from this button.
            If m_Bill.BILLL_ID_STORNED_BY > 0 Then
                If MessageBox.Show("Avans je već storniran računom " & m_Bill.BILL_STORNED_BY_BROJ & "!" & vbNewLine & "Želite li otvoriti stornirani račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then ShowBillDetail(m_Bill.BILLL_ID_STORNED_BY)
            Else
                StornAvans(m_Bill)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPlacanja_Click(sender As Object, e As EventArgs) Handles btnPlacanja.Click
        Try
            Dim frm As New frm_FIN_ZatvaranjaLista(m_Bill)
            frm.ShowDialog()
            ' The form reloads only when the payments list reports a change, and ISChanged passes
            ' that change on to this form's caller.
            If frm.IsChanged Then
                Me.ISChanged = True
                RefreshData()
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' LoadControls runs after InitializeComponent because it needs the designer controls to
        ' exist.
        LoadControls()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub btnNP_Detail_Click(sender As Object, e As EventArgs) Handles btnNP_Detail.Click
        Try
            Dim frm As New frm_FIN_PaymentTypeMulty(m_Bill)
            ' The multi-payment form is loaded with this bill and mode argument 2 before it is
            ' shown.
            frm.LoadData(m_Bill, 2)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnPrint_A4_Click(sender As Object, e As EventArgs) Handles btnPrint_A4.Click
        Try
            ' Printing, like every report handler below except mail, only works in mode 2.
            If m_mode = 2 Then

                'OVO JE NAKNADNI ISPIS, PA JE TO JE.... NA A4 FORMATU
                Dim bPrintEUR As Boolean = False
                ' EUR printing is chosen when the feature is on and the trimmed company country is
                ' non-empty and not "HRVATSKA" in any case. For example, " germany " gives True.
                ' The base currency check below still overrides this to False.
                If G_Postavke_DB.FIN_HAVE_EUR_BILL_PONUDA Then
                    If m_Bill.COMPANY_COUNTRY.Trim <> "" Then
                        If m_Bill.COMPANY_COUNTRY.Trim.ToUpper <> "HRVATSKA" Then bPrintEUR = True
                    End If
                End If
                If G_Postavke_DB.BASE_VALUTA_ISO = "EUR" Then bPrintEUR = False

                Dim MyLocalReport As New LocalReport
                Dim frmCurrReport As New frm_Report

                If frmCurrReport.FIN_ISPIS_Avans(MyLocalReport, m_Bill, bPrintEUR, False, False) Then

                    Dim printReport As New BASE_PrintReport

                    Dim iBrIspisa As Integer
                    ' A copy count of 0 in local settings is treated as one copy.
                    If G_Postavke_LOCAL.FIN_NUMBER_COPY = 0 Then iBrIspisa = 1 Else iBrIspisa = G_Postavke_LOCAL.FIN_NUMBER_COPY

                    printReport.PrintReport(MyLocalReport, iBrIspisa, "", "")
                    ' A new BackgroundWorker is created and started after each successful report.
                    bwFileSave = New ComponentModel.BackgroundWorker
                    bwFileSave.RunWorkerAsync()


                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnPrintPreview_Click(sender As Object, e As EventArgs) Handles btnPrintPreview.Click
        Try
            If m_mode = 2 Then

                'OVO JE NAKNADNI ISPIS, PA JE TO JE....
                m_frmRep = New frm_Report
                If m_frmRep.FIN_ISPIS_Avans(m_frmRep.rptViewer.LocalReport, m_Bill, False, False, False) Then
                    m_frmRep.ShowDialog()
                    bwFileSave = New ComponentModel.BackgroundWorker
                    bwFileSave.RunWorkerAsync()
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPrintPreviewEUR_Click(sender As Object, e As EventArgs) Handles btnPrintPreviewEUR.Click
        Try
            If m_mode = 2 Then
                m_frmRep = New frm_Report

                ' With HRK as base currency, the EUR preview is the advance report with the EUR
                ' flag. Otherwise it is FIN_ISPIS_Racun with its last flag set.
                If G_Postavke_DB.BASE_VALUTA_ISO = "HRK" Then
                    If m_frmRep.FIN_ISPIS_Avans(m_frmRep.rptViewer.LocalReport, m_Bill, True, False, False) Then
                        m_frmRep.ShowDialog()
                        bwFileSave = New ComponentModel.BackgroundWorker
                        bwFileSave.RunWorkerAsync()

                    End If
                Else
                    If m_frmRep.FIN_ISPIS_Racun(m_frmRep.rptViewer.LocalReport, m_Bill, False, False, True) Then
                        m_frmRep.ShowDialog()
                        bwFileSave = New ComponentModel.BackgroundWorker
                        bwFileSave.RunWorkerAsync()
                    End If
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSendMail_Click(sender As Object, e As EventArgs) Handles btnSendMail.Click
        ' Declared outside the Try so the Catch can log the attachment path.
        Dim SSfileName As String = ""
        Try

            Dim MyLocalReport As New LocalReport
            Dim frmCurrReport As New frm_Report
            Dim bPrintEUR As Boolean = False
            If G_Postavke_DB.FIN_HAVE_EUR_BILL_PONUDA Then
                If m_Bill.COMPANY_COUNTRY.Trim <> "" Then
                    If m_Bill.COMPANY_COUNTRY.Trim.ToUpper <> "HRVATSKA" Then bPrintEUR = True
                End If
            End If
            If G_Postavke_DB.BASE_VALUTA_ISO = "EUR" Then bPrintEUR = False
            If frmCurrReport.FIN_ISPIS_Avans(MyLocalReport, m_Bill, bPrintEUR, False, False) Then
                SSfileName = System.IO.Path.GetTempPath

                Dim printReport As New BASE_PrintReport
                ' A copy count of 0 with the temp folder as target produces a file there. The
                ' attachment path is then built as temp folder + report DisplayName + ".PDF", with
                ' each backslash doubled before it is given to BASE_MAPI.
                printReport.PrintReport(MyLocalReport, 0, SSfileName, "")
                SSfileName = SSfileName & MyLocalReport.DisplayName & ".PDF"
                SSfileName = SSfileName.Replace("\", "\\")

                Dim MAPI As New BASE_MAPI
                MAPI.AddAttachment(SSfileName)


                ' The recipient, subject and body all come from the bill, and the mail opens as a
                ' popup for the user to finish.
                MAPI.AddRecipientTo(m_Bill.GetBillMail)
                MAPI.SendMailPopup(m_Bill.GetBill_EMAIL_SUBJECT, m_Bill.GetBill_EMAIL_Message)
            End If


        Catch ex As Exception
            ' The full exception text and the attempted file path are written to the error file
            ' before the short message is shown.
            ErrorFileWrite("btnSendMail_Click" & vbNewLine & ex.ToString & vbNewLine & SSfileName)
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPrint_POS_Click(sender As Object, e As EventArgs) Handles btnPrint_POS.Click
        Try
            ' The receipt print is started on the form before it is shown modally, and the form
            ' receives the fiscal total as a parameter.
            Dim FRMposPrint As New frm_PUBLIC_print_POS("ISPIS RAČUNA", m_Bill.Fisk_total)
            FRMposPrint.StartPrint_KONOBAR_TISAK_RACUNA(m_Bill)
            FRMposPrint.ShowDialog()
            FRMposPrint.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub lblRezervacija_Click(sender As Object, e As EventArgs) Handles lblRezervacija.Click
        ShowRezervationeDetail(m_Bill.REZERVACIJA_ID)
    End Sub

    Private Sub btnBilSpec_Click(sender As Object, e As EventArgs) Handles btnBilSpec.Click
        Dim fBILLS As New frm_ITEM_LIST(True, 56, False, 550, 2, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
        If fBILLS.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' A selection is applied only when the grid has an active row. BS_ID also decides
            ' whether btnSave_Click offers to send an eRačun.
            If Not fBILLS.grdItems.ActiveRow Is Nothing Then
                m_Bill.BS_ID = fBILLS.CHOSED_ID
                lblBilSpec.Text = fBILLS.CHOSED_NAME
                ' The text is appended on a new line and then trimmed, so an empty description
                ' does not start with a blank line.
                txtDescription.Text = txtDescription.Text & vbNewLine & fBILLS.CHOSED_OPIS
                txtDescription.Text = txtDescription.Text.Trim
            End If
        End If
        fBILLS.Dispose()
    End Sub

    Private Sub btnListDescriptions_Click(sender As Object, e As EventArgs) Handles btnListDescriptions.Click
        Try
            ' Outside mode 2 the chosen description text is appended. In mode 2 the list opens
            ' with a False first argument, its result is ignored, and the description stays
            ' unchanged.
            If m_mode <> 2 Then
                Dim fDESC As New frm_ITEM_LIST(True, 6, True, 850, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
                If fDESC.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If fDESC.CHOSED_ID > 0 Then
                        txtDescription.Text = txtDescription.Text & vbNewLine & fDESC.CHOSED_OPIS
                        txtDescription.Text = txtDescription.Text.Trim
                    End If
                End If
                fDESC.Dispose()
            Else
                Dim fDESC As New frm_ITEM_LIST(False, 6, True, 850, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
                fDESC.ShowDialog()
                fDESC.Dispose()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cmbTAX_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTAX.ValueChanged
        Try
            ' Value changes fired before the window handle exists are ignored, as are changes with
            ' no selected item.
            If Me.IsHandleCreated Then
                If cmbTAX.SelectedIndex > -1 Then
                    ' A new rate keeps the gross and recomputes the net. For example, 125.00 at
                    ' 13% gives net 110.62 and VAT 14.38.
                    d_pdv = GetTaxValueByID(CType(cmbTAX.Value, Integer))
                    CalculateAvans(False)
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
