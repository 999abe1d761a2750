' Handles the bill form's print buttons, its links to related records, and its pickers that attach
' related items to the bill. Most pickers open a modal list and act only when it returns OK with
' an active row. They then copy CHOSED_ID, CHOSED_NAME or CHOSED_OPIS onto m_Bill and into a label
' or txtDescription, and dispose the list. Printing runs through frm_Report.FIN_ISPIS_Racun, which
' fills a LocalReport from m_Bill and returns whether output should follow; the report then goes
' to a preview window or to BASE_PrintReport. Several handlers branch on m_mode being 2, and most
' route exceptions to SHOW_EXCEPTION_MESSAGE.
Imports Microsoft.Reporting.WinForms
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports System.Data.SqlClient
Imports DRATATO.mod_Main

Partial Public Class frm_FIN_Bill_VP
    Inherits System.Windows.Forms.Form

    Public ISChanged As Boolean = False
    Private ART_LIST_SHOW_FIRST As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Does nothing unless m_mode is 2. With the ShowReportPreview setting on, the report is loaded
    ''' into the viewer's own LocalReport and shown modally. Otherwise a standalone LocalReport is
    ''' printed as one copy with empty path arguments. The EUR-currency argument is always False
    ''' here, unlike in btnPrint_Click.
    ''' </summary>
    Private Sub btnPrintPreview_Click(sender As Object, e As EventArgs) Handles btnPrintPreview.Click
        Try
            If m_mode <> 2 Then Exit Sub
            If My.Settings.ShowReportPreview Then
                m_frmRep = New frm_Report
                If m_frmRep.FIN_ISPIS_Racun(m_frmRep.rptViewer.LocalReport, m_Bill, False, False, False) Then
                    m_frmRep.ShowDialog()
                    ' A fresh worker is created and started only after FIN_ISPIS_Racun succeeded
                    ' and, in this branch, after the preview dialog has closed; RunWorkerAsync
                    ' returns at once, so the click handler does not wait for it.
                    bwFileSave = New System.ComponentModel.BackgroundWorker
                    bwFileSave.RunWorkerAsync()
                End If
            Else
                Dim LCL_REPORT As New LocalReport
                Dim LCL_RPT As New frm_Report
                If LCL_RPT.FIN_ISPIS_Racun(LCL_REPORT, m_Bill, False, False, False) Then
                    Dim prn As New BASE_PrintReport
                    prn.PrintReport(LCL_REPORT, 1, "", "")
                    bwFileSave = New System.ComponentModel.BackgroundWorker
                    bwFileSave.RunWorkerAsync()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the service order whose ID is stored on the bill, whatever label text is shown.
    ''' </summary>
    Private Sub lblServisniNalog_Click(sender As Object, e As EventArgs) Handles lblServisniNalog.Click
        ShowServisniNalogDetail(m_Bill.SERVICE_NALOG_ID)
    End Sub

    ''' <summary>
    ''' The user's warehouse-view right is checked before anything else, and the handler stops with
    ''' an info message when it is False.
    ''' </summary>
    Private Sub btnSkladisniDokumenti_Click(sender As Object, e As EventArgs) Handles btnSkladisniDokumenti.Click
        Try
            If G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The bill goes in as the third constructor argument, and the form is disposed once
            ' its modal dialog closes.
            Dim frm As New frm_RM_SO_BL_DOCUMENTI(False, Nothing, m_Bill, Nothing, Nothing)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDostavljenoFacturirano_Click(sender As Object, e As EventArgs) Handles btnDostavljenoFacturirano.Click
        Try
            If G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Same right check as the warehouse documents button; here the bill is again the third
            ' argument, with 1 as the last.
            Dim frm As New frm_RM_SO_BL_DOSTAVLJENO_FACTURIRANO(False, Nothing, m_Bill, Nothing, 1)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub frm_FIN_Bill_VP_ORIG_GiveFeedback(sender As Object, e As System.Windows.Forms.GiveFeedbackEventArgs) Handles MyBase.GiveFeedback

    End Sub

    ''' <summary>
    ''' Prints only when m_mode is 2; the Exit Sub ends that branch, and in other modes the click
    ''' does nothing.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            '
            'NEFISKALNI RAČUN
            '
            If m_mode = 2 Then
                Dim rep As New LocalReport
                Dim frm As New frm_Report
                Dim have_EUR_CURRENCY As Boolean = False
                ' EUR output is wanted only when the setting is on and the trimmed country is
                ' non-blank and not "HRVATSKA" in upper case. Example: " Slovenija " becomes
                ' "SLOVENIJA", so the flag is True; "hrvatska " or an empty country leaves it
                ' False.
                If G_Postavke_DB.FIN_HAVE_EUR_BILL_PONUDA Then
                    If m_Bill.COMPANY_COUNTRY.Trim <> "" Then
                        If m_Bill.COMPANY_COUNTRY.Trim.ToUpper <> "HRVATSKA" Then
                            have_EUR_CURRENCY = True
                        End If
                    End If
                End If
                ' When the base currency is already EUR, the flag is forced back to False whatever
                ' the country check decided.
                If G_Postavke_DB.BASE_VALUTA_ISO = "EUR" Then have_EUR_CURRENCY = False
                If frm.FIN_ISPIS_Racun(rep, m_Bill, have_EUR_CURRENCY, False, False) Then
                    Dim prn As New BASE_PrintReport
                    Dim NUM_COPY As Integer
                    ' A configured copy count of 0 is treated as one copy, so the printer is never
                    ' asked for zero; 3 gives 3 copies.
                    If G_Postavke_LOCAL.FIN_NUMBER_COPY = 0 Then
                        NUM_COPY = 1
                    Else
                        NUM_COPY = CInt(G_Postavke_LOCAL.FIN_NUMBER_COPY)
                    End If
                    prn.PrintReport(rep, NUM_COPY, G_Postavke_DB.FIN_BILL_PATH, "")
                End If
                Exit Sub
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnNP_Detail_Click(sender As Object, e As EventArgs) Handles btnNP_Detail.Click
        Try
            ' The bill is passed both to the constructor and to LoadData, with mode 2, before the
            ' dialog is shown.
            Dim frm As New frm_FIN_PaymentTypeMulty(m_Bill)
            frm.LoadData(m_Bill, 2)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListDescriptions_Click(sender As Object, e As EventArgs) Handles btnListDescriptions.Click
        Try
            ' Outside mode 2 the chosen description is appended on a new line and the whole text
            ' trimmed, so an empty box ends up with just the chosen text and no leading newline.
            ' In mode 2 the list opens with False as its first argument, and any selection is
            ' ignored.
            If Not m_mode = 2 Then
                Dim frm As New frm_ITEM_LIST(True, 6, True, 850, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
                Dim frm_RES As DialogResult = frm.ShowDialog
                If frm_RES = System.Windows.Forms.DialogResult.OK Then
                    If frm.CHOSED_ID > 0 Then
                        txtDescription.Text = txtDescription.Text & vbNewLine & frm.CHOSED_OPIS
                        txtDescription.Text = txtDescription.Text.Trim
                    End If
                End If
                frm.Dispose()
            Else
                Dim frm As New frm_ITEM_LIST(False, 6, True, 850, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
                frm.ShowDialog()
                frm.Dispose()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnPP_Click(sender As Object, e As EventArgs) Handles btnPP.Click
        Try
            ' The grid's data table is handed to the bill first, so the prepayment dialog works on
            ' the current rows.
            m_Bill.dtImput = m_dtDataSource
            Dim frm As New frm_FIN_PP_BILL(m_Bill, m_mode)
            Dim frmRes As DialogResult = frm.ShowDialog
            ' Totals are recalculated only on OK, but the description sync below runs whatever the
            ' dialog returned.
            If frmRes = Windows.Forms.DialogResult.OK Then
                Recalculate_Bill()
            End If
            ' The prepayment text is appended only when the text box does not already contain it
            ' and the prepayment amount is positive. When the amount is not positive, Replace removes
            ' every occurrence from DESCRIPTION. The text box is then reloaded from DESCRIPTION so the
            ' two match.
            If txtDescription.Text.IndexOf(G_PP_Description) = -1 And m_Bill.PP_IZNOS > 0 Then
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION & vbNewLine & G_PP_Description
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Trim
                txtDescription.Text = m_Bill.DESCRIPTION
            ElseIf m_Bill.PP_IZNOS <= 0 Then
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Replace(G_PP_Description, "")
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Trim
                txtDescription.Text = m_Bill.DESCRIPTION
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnPP2_Click(sender As Object, e As EventArgs) Handles btnPP2.Click
        ' Reuses the prepayment handler; it never reads sender or e, so passing Nothing is
        ' harmless.
        btnPP_Click(Nothing, Nothing)
    End Sub

    Private Sub btnDiscount_Click(sender As Object, e As EventArgs) Handles btnDiscount.Click
        Try
            ' A disabled RABAT column means discounts may not be edited, so the bulk discount is
            ' skipped entirely.
            If grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled Then
                Exit Sub
            End If
            Dim frm As New frm_HELP_NUMERIC_orig("Unesite iznos željenog popusta na sve stavke!", 0, True, 2, False)
            Dim frmRes As DialogResult = frm.ShowDialog()
            If frmRes = Windows.Forms.DialogResult.OK Then
                ' Every row gets the same entered value, replacing any per-row discount already in
                ' RABAT.
                For iRow As Integer = 0 To grdStavke.Rows.Count - 1
                    grdStavke.Rows(iRow).Cells("RABAT").Value = frm.CHOSED_VALUE
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnPrint_POS_Click(sender As Object, e As EventArgs) Handles btnPrint_POS.Click
        Try
            ' The print form receives the bill's Fisk_total, and printing is started before the
            ' form is shown modally.
            Dim frmP As New frm_PUBLIC_print_POS("ISPIS RAČUNA", m_Bill.Fisk_total)
            frmP.StartPrint_KONOBAR_TISAK_RACUNA(m_Bill)
            frmP.ShowDialog()
            frmP.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblRezervacija_Click(sender As Object, e As EventArgs) Handles lblRezervacija.Click
        ' Opens the reservation whose ID is stored on the bill.
        ShowRezervationeDetail(m_Bill.REZERVACIJA_ID)
    End Sub
    Private Sub btnPrintHUB3_Click(sender As Object, e As EventArgs) Handles btnPrintHUB3.Click
        Try
            ' The filter carries only the bill ID. Database action 722 runs inside
            ' frm_BASE_DB_Get, and on success its ResObj is read as the DataTable for the payment
            ' slip report.
            Dim fil_bill As New BASE_FILTER
            fil_bill.BILL_ID = m_Bill.ID
            Dim frm As New frm_BASE_DB_Get
            frm.SetAction(722, fil_bill)
            frm.ShowDialog()
            If frm.isOK Then
                Dim dtZUIzn As DataTable = frm.ResObj

                Dim rpt As New frm_Report
                If rpt.FIN_ISPIS_Uplatnice(rpt.rptViewer.LocalReport, dtZUIzn, False) Then
                    rpt.ShowDialog()
                End If
                rpt.Dispose()
            Else
                ' On failure the message comes from the data form's m_bw_ErrMess, not from an
                ' exception.
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnBilSpec_Click(sender As Object, e As EventArgs) Handles btnBilSpec.Click
        ' Choosing a bill specification sets BS_ID and the label, then appends its description on
        ' a new line and trims, as in the description list.
        Dim frm As New frm_ITEM_LIST(True, 56, False, 550, 3, 0, False, False, Nothing, Nothing, "", False, "", False, False)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            If Not frm.grdItems.ActiveRow Is Nothing Then
                m_Bill.BS_ID = frm.CHOSED_ID
                lblBilSpec.Text = frm.CHOSED_NAME
                txtDescription.Text = txtDescription.Text & vbNewLine & frm.CHOSED_OPIS
                txtDescription.Text = txtDescription.Text.Trim
            End If
        End If
        frm.Dispose()
    End Sub

    Private Sub Label16_Click(sender As Object, e As EventArgs) Handles Label16.Click

    End Sub

    Private Sub statUserCreated_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub lblOtpremnica_Click(sender As Object, e As EventArgs) Handles lblOtpremnica.Click
        ' With no delivery notes nothing happens. With exactly one, its document opens directly by
        ' the SDZ_ID column. With two or more, they are listed in a grid for the user to browse.
        If m_Bill.dtOtpremnice.Rows.Count > 0 Then
            If m_Bill.dtOtpremnice.Rows.Count = 1 Then
                Dim ID As Integer = CInt(GetValue(m_Bill.dtOtpremnice.Rows(0), "SDZ_ID"))
                Show_RM_DocumentDetail(ID)
            Else
                Dim frm As New frm_ITEM_GRID(70, m_Bill.dtOtpremnice, False, False, Nothing, False, False, False, False)
                frm.ShowDialog()
                frm.Dispose()
            End If
        End If
    End Sub

    Private Sub btnListSO_Click(sender As Object, e As EventArgs) Handles btnListSO.Click
        Try
            ' The filter clears the user (ID 0, empty name), sets IS_PLACANJE with PLACANJE_INDEX
            ' 1, and limits the list to the bill's company.
            Dim FU As New BASE_FILTER
            FU.KorisnikID = 0
            FU.Korisnik = ""
            FU.IS_PLACANJE = True
            FU.PLACANJE_INDEX = 1
            FU.CompanyID = m_Bill.COMPANY_ID
            FU.CompanyName = m_Bill.COMPANY_NAME
            Dim frm As New frm_FIN_SellerOrderList_Administration(FU, True)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not frm.grdItems.ActiveRow Is Nothing Then
                    ' Only the order's ID and display name are taken from the list; nothing else
                    ' on the bill changes.
                    m_Bill.SO_ID = frm.CHOSED_ID
                    lblSellerOrder.Text = frm.CHOSED_NAME
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSNList_Click(sender As Object, e As EventArgs) Handles btnSNList.Click
        Try
            ' The service module must be licensed before any service order list opens.
            If Not G_LicenceStruct.IS_Servis_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim FU As New BASE_FILTER
            FU.KorisnikID = 0
            FU.Korisnik = ""
            FU.IS_PLACANJE = True
            FU.PLACANJE_INDEX = 1
            FU.CompanyID = m_Bill.COMPANY_ID
            FU.CompanyName = m_Bill.COMPANY_NAME
            ' The AUTO list is used for type index 1 or 3, or whenever SER_HAVE_OPERACIJE is on.
            ' That condition is tested first, so index 0 with SER_HAVE_OPERACIJE True still opens
            ' the AUTO list. Index 0 with it off opens the BASE list, and index 2 opens nothing.
            If G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 1 Or G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 3 Or G_Postavke_DB.SER_HAVE_OPERACIJE Then
                Dim frm As New frm_SER_ServisniNalogList_Administration_AUTO(FU, True, 0, False)
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If Not frm.grdItems.ActiveRow Is Nothing Then
                        m_Bill.SERVICE_NALOG_ID = frm.CHOSED_ID
                        lblServisniNalog.Text = frm.CHOSED_NAME
                    End If
                End If
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 0 Then
                Dim frm As New frm_SER_ServisniNalogList_Administration_BASE(FU, True, False)
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If Not frm.grdItems.ActiveRow Is Nothing Then
                        m_Bill.SERVICE_NALOG_ID = frm.CHOSED_ID
                        lblServisniNalog.Text = frm.CHOSED_NAME
                    End If
                End If
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 2 Then

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListProfitniCentri_Click(sender As Object, e As EventArgs) Handles btnListProfitniCentri.Click
        Try
            ' Profit centres are offered only when the database setting enables them.
            If G_Postavke_DB.FIN_HAVE_PROFITNI_CENTAR = False Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm As New frm_ITEM_LIST(True, 12, False, 550, 1, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not frm.grdItems.ActiveRow Is Nothing Then
                    ' Both the ID and the name are stored on the bill, so the name is available
                    ' without another lookup.
                    m_Bill.PROFITNI_CENTAR_ID = frm.CHOSED_ID
                    lblProfitniCentar.Text = frm.CHOSED_NAME
                    m_Bill.PROFITNI_CENTAR = frm.CHOSED_NAME
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btn_eRacun_Click(sender As Object, e As EventArgs) Handles btn_eRacun.Click
        Try
            ' Send_E_RACUN is called with True, and the form reloads its data only when it reports
            ' success.
            Dim OK As Boolean = m_Bill.Send_E_RACUN(True)
            If OK Then
                RefreshData()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
