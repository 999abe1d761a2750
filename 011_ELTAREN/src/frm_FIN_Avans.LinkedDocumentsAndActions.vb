' Handles the buttons and labels that link the advance-payment document held in m_Bill to related
' records, and the actions menu for it. Most pickers share one pattern. They build a BASE_FILTER
' from the bill's company or contact and open a list form modally. On OK with an active grid row,
' they copy CHOSED_ID into m_Bill and CHOSED_NAME into a label. Actions that write stored data run
' only when m_mode is 2, then call RefreshData so the form reloads. Global settings
' (G_Postavke_DB, G_Postavke_LOCAL) and G_LicenceStruct decide which options are available.
Imports DRATATO.mod_Language
Imports DRATATO.mod_Win_Message
Imports DRATATO.mod_Functions
Imports DRATATO
Imports DRATATO.mod_Global
Imports System.IO

Partial Public Class frm_FIN_Avans
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lets the user pick a seller order for this bill, filtered by the bill's partner.
    ''' </summary>
    Private Sub btnListSO_Click(sender As Object, e As EventArgs) Handles btnListSO.Click
        Try
            Dim mFilter As New BASE_FILTER
            mFilter.KorisnikID = 0
            mFilter.Korisnik = ""

            mFilter.IS_PLACANJE = True
            mFilter.PLACANJE_INDEX = 1

            ' Company takes precedence over contact. With COMPANY_ID 7 and CONTACT_ID 3, only the
            ' company goes into the filter. The contact is used only when COMPANY_ID is 0 or
            ' negative.
            If m_Bill.COMPANY_ID > 0 Then
                mFilter.CompanyID = m_Bill.COMPANY_ID
                mFilter.CompanyName = m_Bill.COMPANY_NAME
            Else
                mFilter.ContactID = m_Bill.CONTACT_ID
                mFilter.ContactName = m_Bill.CONTACT_NAME
            End If

            Dim frm As New frm_FIN_SellerOrderList_Administration(mFilter, True)
            Dim dr As DialogResult = frm.ShowDialog

            If dr = Windows.Forms.DialogResult.OK Then
                ' OK without an active grid row leaves m_Bill and the label unchanged.
                If frm.grdItems.ActiveRow Is Nothing Then Exit Sub

                ' Only the ID goes into m_Bill. The chosen name is shown in the label but not
                ' assigned to the bill.
                m_Bill.SO_ID = frm.CHOSED_ID
                lblSellerOrder.Text = frm.CHOSED_NAME

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSNList_Click(sender As Object, e As EventArgs) Handles btnSNList.Click
        Try

            ' The service licence is checked before any filter or form is built.
            If G_LicenceStruct.IS_Servis_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim mFilter As New BASE_FILTER
            mFilter.KorisnikID = 0
            mFilter.Korisnik = ""
            mFilter.IS_PLACANJE = True
            mFilter.PLACANJE_INDEX = 1

            ' Unlike the other pickers, the company is set even when COMPANY_ID is 0, and the
            ' contact is never put into this filter.
            mFilter.CompanyID = m_Bill.COMPANY_ID
            mFilter.CompanyName = m_Bill.COMPANY_NAME


            ' The service-order list form is chosen from settings. Local index 1 or 3, or
            ' SER_HAVE_OPERACIJE, opens the AUTO list. For example, index 0 with operations
            ' enabled still opens AUTO, because the first condition wins. Index 0 without
            ' operations opens the BASE list.
            If G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 1 Or G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 3 Or G_Postavke_DB.SER_HAVE_OPERACIJE Then

                Dim frm As New frm_SER_ServisniNalogList_Administration_AUTO(mFilter, True, 0, False)

                Dim dr As DialogResult = frm.ShowDialog
                If dr = Windows.Forms.DialogResult.OK Then
                    If frm.grdItems.ActiveRow Is Nothing Then Exit Sub

                    m_Bill.SERVICE_NALOG_ID = frm.CHOSED_ID
                    lblServisniNalog.Text = frm.CHOSED_NAME


                End If


            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 0 Then
                Dim frm As New frm_SER_ServisniNalogList_Administration_BASE(mFilter, True, False)
                Dim dr As DialogResult = frm.ShowDialog
                If dr = Windows.Forms.DialogResult.OK Then
                    If frm.grdItems.ActiveRow Is Nothing Then Exit Sub

                    m_Bill.SERVICE_NALOG_ID = frm.CHOSED_ID
                    lblServisniNalog.Text = frm.CHOSED_NAME


                End If
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 2 Then
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblServisniNalog_Click(sender As Object, e As EventArgs) Handles lblServisniNalog.Click
        ' Opens the detail of whatever service order ID m_Bill currently holds.
        ShowServisniNalogDetail(m_Bill.SERVICE_NALOG_ID)
    End Sub


    Private Sub btnListProfitniCentri_Click(sender As Object, e As EventArgs) Handles btnListProfitniCentri.Click
        Try

            ' Availability is gated by a database setting rather than a licence.
            If Not G_Postavke_DB.FIN_HAVE_PROFITNI_CENTAR Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The item list is configured only by positional arguments. No filter from the bill is
            ' passed, so the choice does not depend on the bill's company or contact.
            Dim frm As New frm_ITEM_LIST(True, 12, False, 550, 1, 0, False, False, Nothing, Nothing, "", False, "", False, False)

            Dim dr As DialogResult = frm.ShowDialog
            If dr = Windows.Forms.DialogResult.OK Then
                If frm.grdItems.ActiveRow Is Nothing Then Exit Sub

                m_Bill.PROFITNI_CENTAR_ID = frm.CHOSED_ID
                lblProfitniCentar.Text = frm.CHOSED_NAME
                ' Unlike the other pickers, the chosen name is also stored on m_Bill, not only in
                ' the label.
                m_Bill.PROFITNI_CENTAR = frm.CHOSED_NAME


            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btn_eRacun_Click(sender As Object, e As EventArgs) Handles btn_eRacun.Click
        Try
            If Not G_Postavke_DB.FIN_HAVE_ERACUN Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Send_E_RACUN reports success as a Boolean. The form reloads only when it returns
            ' True, so a failed send leaves the displayed state untouched.
            If m_Bill.Send_E_RACUN(True) Then
                RefreshData()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a popup menu of actions, shows it, and dispatches on the chosen option ID or template
    ''' ID.
    ''' </summary>
    Private Sub btnAkcije_Click(sender As Object, e As EventArgs) Handles btnAkcije.Click
        Try


            Dim frm As New frm_BASE_ChoseFORM(True)
            frm.StartPosition = FormStartPosition.Manual
            ' Places the popup so that its right edge sits at the cursor. With the cursor at X=900
            ' and a width of 300, the left edge is at 600.
            frm.Location = New Point(Cursor.Position.X - frm.Width, Cursor.Position.Y)

            frm.ADD_OPTION(5, "Spremenje dokumenta u predefiniranu mapu te otvaranje istog", 0)
            ' Templates from the database are added after option 5 and before the cancel entry 99.
            frm.LoadPredlosci_DB(5)
            frm.ADD_OPTION(99, "Odustani", 0)

            ' Decides whether the fiscalization options are offered. All of these must hold: the
            ' document date is on or after G_DATE_FISKAL2, a company is set, the payment fiscal
            ' sign is "T", e-invoicing is enabled, BL_FISK2_ID is empty, and BS_ID is not 10, 11
            ' or 16. VB's And evaluates every operand, without short-circuiting.
            If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" _
                   And G_Postavke_DB.FIN_HAVE_ERACUN And m_Bill.BL_FISK2_ID = "" And m_Bill.BS_ID <> 10 And m_Bill.BS_ID <> 11 _
                   And m_Bill.BS_ID <> 16 And m_Bill.BL_FISK2_ID = "" Then


                ' Option 18 is added only for local e-invoice type 5, and only while no tax
                ' evidence document ID is recorded.
                If G_Postavke_LOCAL.FIN_ERACUN_TYPE = 5 And m_Bill.BL_FISK2_ID_POREZNA_EVID_DOC = "" Then
                    frm.ADD_OPTION(18, "FISKALIZACIJA 2 - eIzvještavanje zahtjev za račun za kojeg nije moguće izdati eRačuna (npr. primatelj se ne nalazi u adresaru subjekata)", 0)
                End If

                ' Option 17 toggles the flag, and its caption follows the current value. A flag of
                ' 0 offers marking and a flag of 1 offers clearing. Any other value adds no option
                ' 17.
                If m_Bill.BL_FISK2_IS_EXEPTION = 0 Then
                    frm.ADD_OPTION(17, "FISKALIZACIJA 2 - Označivanje računa kao izuzeće za slanje eRačuna", 0)
                ElseIf m_Bill.BL_FISK2_IS_EXEPTION = 1 Then
                    frm.ADD_OPTION(17, "FISKALIZACIJA 2 - Poništavanje oznake računa kao izuzeće za slanje eRačuna", 0)
                End If
            End If

            Dim dr As DialogResult = frm.ShowDialog
            If dr = Windows.Forms.DialogResult.OK Then
                ' Option 1 runs the copy handler with no sender or event arguments. Its own Try
                ' shows any error from the copy there, instead of in the outer handler.
                If frm.OptionChosed = 1 Then
                    Try
                        btnCoppy_Click(Nothing, Nothing)
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Else


                    If frm.OptionChosed = 5 Then

                        Try
                            ' A blank or whitespace-only bill path makes option 5 do nothing,
                            ' without any message.
                            If G_Postavke_DB.FIN_BILL_PATH.Trim <> "" Then


                                Dim bp As New BASE_PrintReport
                                Me.m_frmRep = New frm_Report
                                Try
                                ' The report is filled first, and Save runs only when the fill
                                ' returns True. The Finally block disposes both the
                                ' BASE_PrintReport instance and the new m_frmRep even if the fill
                                ' or the save throws.
                                If Me.m_frmRep.FIN_ISPIS_Racun(Me.m_frmRep.rptViewer.LocalReport, m_Bill, False, False, False) Then


                                    bp.Save(Me.m_frmRep.rptViewer.LocalReport, 1, G_Postavke_DB.FIN_BILL_PATH, True)
                                End If
                                Finally
                                    bp.Dispose()
                                    Me.m_frmRep.Dispose()
                                End Try

                            End If

                        Catch ex As Exception
                            SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try


                    ElseIf frm.OptionChosed = 17 Then

                        ' The eligibility test from menu building is repeated, so the toggle is
                        ' applied only if the bill still qualifies when the choice is handled.
                        If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" _
                             And G_Postavke_DB.FIN_HAVE_ERACUN And m_Bill.BL_FISK2_ID = "" And m_Bill.BS_ID <> 10 And m_Bill.BS_ID <> 11 _
                             And m_Bill.BS_ID <> 16 And m_Bill.BL_FISK2_ID = "" Then


                            If m_mode = 2 Then

                                Dim DB As New DAL_DB_FINANCE(G_ConString)

                                ' Toggles the stored flag through DAL_DB_FINANCE. Any nonzero
                                ' value becomes 0, and 0 becomes 1. For example, a flag of 1 is
                                ' written as 0, and RefreshData then reloads the bill so the next
                                ' menu shows the marking caption.
                                If m_Bill.BL_FISK2_IS_EXEPTION <> 0 Then
                                    DB.FIN_BILL_SET_SEND_ERACUN_EXEPTION(m_Bill.ID, 0)
                                Else
                                    DB.FIN_BILL_SET_SEND_ERACUN_EXEPTION(m_Bill.ID, 1)
                                End If

                                RefreshData()
                            End If
                        End If

                    ElseIf frm.OptionChosed = 18 Then

                        ' Same eligibility test, plus the requirement that no tax evidence
                        ' document is recorded yet, which matches the condition under which option
                        ' 18 was offered.
                        If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" _
                   And G_Postavke_DB.FIN_HAVE_ERACUN And m_Bill.BL_FISK2_ID = "" And m_Bill.BS_ID <> 10 And m_Bill.BS_ID <> 11 _
                   And m_Bill.BS_ID <> 16 And m_Bill.BL_FISK2_ID = "" And m_Bill.BL_FISK2_ID_POREZNA_EVID_DOC = "" Then
                            If m_mode = 2 Then


                                ' The send result is always shown in a message box. The form
                                ' refreshes only when m_SEND_OK is set.
                                m_Bill.ERACUN_SEND_EVIDENTIRAJ_DOKUMENT_EIZVJESTAVANJE()

                                MessageBox.Show(m_Bill.m_SEND_MESSAGE)

                                If m_Bill.m_SEND_OK Then
                                    RefreshData()
                                End If
                            End If
                        End If
                    ElseIf frm.Option_Predlozak_ID > 0 Then

                        If m_mode = 2 Then

                            Dim P As New cls_Predlozak(frm.Option_Predlozak_ID)

                            Dim NewName As String = ""
                            ' For an RDLC template, the bill is rendered through the template's
                            ' PATH into a fresh m_frmRep, which the Finally block disposes
                            ' afterwards.
                            If P.IS_RDLC Then

                                Me.m_frmRep = New frm_Report
                                Try
                                If Me.m_frmRep.FIN_ISPIS_Predlozak_BILL(Me.m_frmRep.rptViewer.LocalReport, m_Bill, P.PATH) Then

                                    ' The preview is shown modally before any file is written.
                                    Me.m_frmRep.ShowDialog()


                                    ' File.Exists is checked against the report's DisplayName. A
                                    ' relative name is resolved against the process's current
                                    ' directory. If the file exists, nothing is printed.
                                    If File.Exists(Me.m_frmRep.rptViewer.LocalReport.DisplayName) Then
                                        MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                                    Else

                                        Dim mPrint As New BASE_PrintReport


                                        Try
                                            ' PrintReport is given FIN_OFFER_PATH as the folder,
                                            ' and mPrint is disposed even if printing throws.
                                            mPrint.PrintReport(Me.m_frmRep.rptViewer.LocalReport, 0, G_Postavke_DB.FIN_OFFER_PATH, "")
                                        Finally
                                            mPrint.Dispose()
                                        End Try
                                    End If

                                End If
                                Finally
                                    Me.m_frmRep.Dispose()
                                End Try


                            Else
                                Try


                                Catch ex As Exception
                                    MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try

                            End If



                        End If


                    End If

                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnTransactionsMonri_Click(sender As Object, e As EventArgs) Handles btnTransactionsMonri.Click
        Try

            ' Shows the transaction table held on m_Bill in a grid form. The form is disposed once
            ' the dialog closes normally.
            Dim frm As New frm_ITEM_GRID(MODUL_ITEM_SERVIS.ServisKupci_MonriTrans, m_Bill.dtMonriTransactions, False, False, Nothing, False, False, False, False)

            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListPON_Click(sender As Object, e As EventArgs) Handles btnListPON.Click
        Try

            ' Blocked only when all three are off: no sales licence, offers disabled locally, and
            ' no service licence. Any one of them enables the offer picker.
            If G_LicenceStruct.IS_Prodaja_Registered = False And G_Postavke_LOCAL.MP_HAVE_PONUDE = False And G_LicenceStruct.IS_Servis_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim mFilter As New BASE_FILTER
            mFilter.KorisnikID = 0
            mFilter.Korisnik = ""

            If m_Bill.COMPANY_ID > 0 Then
                mFilter.CompanyID = m_Bill.COMPANY_ID
                mFilter.CompanyName = m_Bill.COMPANY_NAME
            Else
                mFilter.ContactID = m_Bill.CONTACT_ID
                mFilter.ContactName = m_Bill.CONTACT_NAME
            End If

            Dim frm As New frm_FIN_OfferList_Administration(mFilter, True)
            Dim dr As DialogResult = frm.ShowDialog

            If dr = Windows.Forms.DialogResult.OK Then

                If frm.grdItems.ActiveRow Is Nothing Then Exit Sub

                m_Bill.OFFER_ID = frm.CHOSED_ID
                lblPonuda.Text = frm.CHOSED_NAME

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListBills_Click(sender As Object, e As EventArgs) Handles btnListBills.Click
        Try

            ' Double.Parse uses the current culture, so non-numeric text throws and is reported by
            ' the Catch. After rounding to two decimals, 0.004 becomes 0 and is allowed, while
            ' 0.006 becomes 0.01 and is blocked. Only a zero or negative net amount passes.
            Dim NETTO As Double = Math.Round(Double.Parse(Me.txtNETTO.Text), 2)

            If NETTO > 0 Then
                MessageBox.Show("Opcija dozvoljena samo za stotnirani predujam!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim mFilter As New BASE_FILTER
            ' Candidate bills are limited to the transactional payment type and to a date range
            ' built from Now by DateToMinHour and DateToMaxHour.
            mFilter.PAYMENT_TYPE_ID = GetPaymentTypeTransakcijski()
            mFilter.PAYMENT_TYPE = GetPaymentTypeNameByID(mFilter.PAYMENT_TYPE_ID)
            If m_Bill.COMPANY_ID > 0 Then
                mFilter.CompanyID = m_Bill.COMPANY_ID
                mFilter.CompanyName = m_Bill.COMPANY_NAME
            Else
                mFilter.ContactID = m_Bill.CONTACT_ID
                mFilter.ContactName = m_Bill.CONTACT_NAME
            End If

            mFilter.DateFrom = DateToMinHour(Now)
            mFilter.DateTo = DateToMaxHour(Now)

            Dim frm As New frm_FIN_BillList_Administration(mFilter, True, False)
            Dim dr As DialogResult = frm.ShowDialog

            If dr = Windows.Forms.DialogResult.OK Then

                If frm.grdItems.ActiveRow Is Nothing Then Exit Sub

                ' This list form exposes CHOSED_BILL_ID and CHOSED_BILL_NAME rather than CHOSED_ID
                ' and CHOSED_NAME.
                m_Bill.BL_ID_PAIDBYAVANS = frm.CHOSED_BILL_ID
                lblBillPaidBy.Text = frm.CHOSED_BILL_NAME

            End If

            ' Reached only when no exception occurs and the early Exit Sub is not taken.
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub txtTOTAL_TextChanged(sender As Object, e As EventArgs) Handles txtTOTAL.TextChanged

    End Sub

    Private Sub lblBillPaidBy_Click(sender As Object, e As EventArgs) Handles lblBillPaidBy.Click
        ' Opens the detail of the bill recorded as paid by this advance.
        ShowBillDetail(m_Bill.BL_ID_PAIDBYAVANS)
    End Sub

    Private Sub lblTitle3_Click(sender As Object, e As EventArgs) Handles lblTitle3.Click


        Try
            ' Clicking the title runs GetXML on m_Bill. Any exception is caught and produces no
            ' message.
            m_Bill.GetXML()

        Catch ex As Exception
        End Try

    End Sub
End Class
