' Implements the bill form's article-list lookup, its print and report buttons, and the pickers
' that attach a warehouse, service order, seller order, profit centre, bill specification or
' description to the bill. Nearly every handler opens a modal dialog. When the dialog returns OK
' with a chosen row, the handler copies the chosen id and name into the shared m_Bill object and
' the matching label. Print actions share m_Bill, m_mode, m_frmRep and bwFileSave, and most of
' them run only when the form is in dbShow mode. Unexpected exceptions are shown through
' SHOW_EXCEPTION_MESSAGE.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports DRATATO
Imports DRATATO.Mod_Main

Partial Public Class frm_FIN_Bill_VP_Otpremnica_BS
    Inherits System.Windows.Forms.Form

    Public ISChanged As Boolean = False
    ''' <summary>
    ''' Passed to the article list constructor, which runs only while m_FRM_LIST_ARTICALS is
    ''' Nothing; it is cleared after the first dialog closes.
    ''' </summary>
    Private ART_LIST_SHOW_FIRST As Boolean = True
    Private FILTER_ACTIVE As Boolean = False
    ''' <summary>
    ''' Builds the cached article list form on the first call and reuses it afterwards, resetting
    ''' its filter through SetTXT_Filter. Either way the form is told whether the grid currently
    ''' allows new rows. After the dialog closes, focus is moved to the cell where typing should
    ''' continue.
    ''' </summary>
    Private Sub OpenArticalList(Optional ExitAfterSelect As Boolean = False, Optional iSearchFild As Integer = 3, Optional sSearchTxt As String = "")
        Try
            ' The same list type goes to both the constructor and SetTXT_Filter, so a reused form
            ' stays in the same list mode.
            Dim LIST_TYPE As Integer = 4
            If (m_FRM_LIST_ARTICALS Is Nothing) Then
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(LIST_TYPE, False, grdStavke.DisplayLayout.Override.AllowAddNew <> Infragistics.Win.UltraWinGrid.AllowAddNew.No, -1, False, False, ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt, True, "", True, 2, False)
            Else
                m_FRM_LIST_ARTICALS.SetTXT_Filter(sSearchTxt, False, grdStavke.DisplayLayout.Override.AllowAddNew <> Infragistics.Win.UltraWinGrid.AllowAddNew.No, ExitAfterSelect, LIST_TYPE)
            End If
            ' The form is not disposed after the dialog, so later calls reopen the same instance.
            m_FRM_LIST_ARTICALS.ShowDialog()
            ' Products changed inside the list are reloaded into the grid's value list before the
            ' user continues.
            If m_FRM_LIST_ARTICALS.ISChanged Then
                Call LoadProductsValueList()
            End If
            ART_LIST_SHOW_FIRST = False

            ' Focus routing applies only when the grid uses a fixed add row on top; other layouts
            ' keep whatever focus the dialog left.
            If (grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop) Then
                If (grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop) Then
                    ' Without ExitAfterSelect, or when no cell rule below matches, focus returns
                    ' to the add row.
                    If ExitAfterSelect Then
                        ' With the article value list turned off, PRICE is preferred when both
                        ' price-focus and price-change settings are on. Otherwise QUANTITY is used
                        ' when KOLICINA_ON_ENTER_PRESS is set, and the add row when it is not.
                        If (G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True) Then
                            If G_Postavke_LOCAL.FOCUS_PRICE_NO_VALUE_LIST And G_Postavke_DB.FIN_ALLOW_PRICE_CHANGE Then
                                grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("PRICE")
                                grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                                grdStavke.PerformAction(UltraGridAction.ExitEditMode)
                            Else
                                If varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS Then
                                    grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                                    grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                                    grdStavke.PerformAction(UltraGridAction.ExitEditMode)
                                Else
                                    EnterEditModeOnAddRow()
                                End If
                            End If
                        Else
                            ' With the value list in use and KOLICINA_ON_ENTER_PRESS set, PAK_NUM
                            ' is targeted when packaging is shown on the bill, otherwise QUANTITY.
                            If varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS Then
                                If G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_BILL Then
                                    grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("PAK_NUM")
                                Else
                                    grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                                End If


                                grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                                grdStavke.PerformAction(UltraGridAction.ExitEditMode)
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
    ''' <summary>
    ''' Previews the saved bill only in dbShow mode, with the three report flags off. Because
    ''' ShowDialog blocks, the new bwFileSave worker starts only after the preview is closed, and
    ''' only if the report was filled.
    ''' </summary>
    Private Sub btnPrintPreview_Click(sender As Object, e As EventArgs) Handles btnPrintPreview.Click
        Try
            If m_mode = FRM_DB_MODE.dbShow Then
                m_frmRep = New frm_Report
                If m_frmRep.FIN_ISPIS_Racun(m_frmRep.rptViewer.LocalReport, m_Bill, False, False, False) Then
                    m_frmRep.ShowDialog()
                    bwFileSave = New System.ComponentModel.BackgroundWorker()
                    bwFileSave.RunWorkerAsync()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the detail of the service order linked to this bill.
    ''' </summary>
    Private Sub lblServisniNalog_Click(sender As Object, e As EventArgs) Handles lblServisniNalog.Click
        ShowServisniNalogDetail(m_Bill.SERVICE_NALOG_ID)
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Requires the warehouse-module view right; without it the user sees a message and nothing
    ''' opens. The documents form receives the current bill and is disposed after it closes.
    ''' </summary>
    Private Sub btnSkladisniDokumenti_Click(sender As Object, e As EventArgs) Handles btnSkladisniDokumenti.Click
        Try
            If Not G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm As New frm_RM_SO_BL_DOCUMENTI(False, Nothing, m_Bill, Nothing, Nothing)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same warehouse-module permission check as the warehouse documents button before
    ''' opening the delivered/invoiced view for this bill.
    ''' </summary>
    Private Sub btnDostavljenoFacturirano_Click(sender As Object, e As EventArgs) Handles btnDostavljenoFacturirano.Click
        Try
            If Not G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm As New frm_RM_SO_BL_DOSTAVLJENO_FACTURIRANO(False, Nothing, m_Bill, Nothing, 1)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Changes the bill's warehouse only when the dialog returns OK, a row is active and its SKL_ID
    ''' differs from the current one. Picking the same warehouse leaves name, id and label
    ''' untouched.
    ''' </summary>
    Private Sub btnListaSkladista_Click(sender As Object, e As EventArgs) Handles btnListaSkladista.Click
        Try
            Dim frm As New frm_RM_SkladisteLista(True, 1)
            If frm.ShowDialog = DialogResult.OK Then
                If frm.grdItems.ActiveRow IsNot Nothing Then
                    If Not m_Bill.SKLADISTE_ID = GetValue(frm.grdItems.ActiveRow, "SKL_ID") Then
                        m_Bill.SKLADISTE = GetValue(frm.grdItems.ActiveRow, "SKL_NAME")
                        m_Bill.SKLADISTE_ID = GetValue(frm.grdItems.ActiveRow, "SKL_ID")
                        lblSkladiste.Text = m_Bill.SKLADISTE
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Prints the saved bill directly, without a preview, to FIN_BILL_PATH. NT_EUR is computed
    ''' first, and the number of copies is taken from local settings.
    ''' </summary>
    Private Sub btnPrint_A4_Click(sender As Object, e As EventArgs) Handles btnPrint_A4.Click
        Try
            If m_mode = FRM_DB_MODE.dbShow Then

                ' NT_EUR becomes True only when the EUR bill option is on and the trimmed company
                ' country is non-blank and differs from "HRVATSKA" ignoring case. For example, "
                ' austria " becomes "AUSTRIA", so NT_EUR is True; a blank country keeps it False.
                Dim NT_EUR As Boolean = False
                If (G_Postavke_DB.FIN_HAVE_EUR_BILL_PONUDA) Then
                    If (m_Bill.COMPANY_COUNTRY.Trim <> "") Then
                        If (m_Bill.COMPANY_COUNTRY.Trim.ToUpper <> "HRVATSKA") Then
                            NT_EUR = True
                        End If
                    End If
                End If

                ' A base currency of EUR always forces NT_EUR back to False, whatever the country
                ' check decided.
                If G_Postavke_DB.BASE_VALUTA_ISO = "EUR" Then
                    NT_EUR = False
                End If
                Dim LocRep As New LocalReport
                Dim frm As New frm_Report
                If frm.FIN_ISPIS_Racun(LocRep, m_Bill, NT_EUR, False, False) Then
                    Dim PrintRep As New BASE_PrintReport
                    Dim iBroj_kopija As Integer
                    ' A copy count of 0 is treated as 1; any other value is converted with CInt,
                    ' so a setting of 3 prints three copies.
                    If G_Postavke_LOCAL.FIN_NUMBER_COPY = 0 Then
                        iBroj_kopija = 1
                    Else
                        iBroj_kopija = CInt(G_Postavke_LOCAL.FIN_NUMBER_COPY)
                    End If
                    PrintRep.PrintReport(LocRep, iBroj_kopija, G_Postavke_DB.FIN_BILL_PATH, "")
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The payment-types detail always loads in dbShow mode, so it is read-only even while the bill
    ''' is being edited.
    ''' </summary>
    Private Sub btnNP_Detail_Click(sender As Object, e As EventArgs) Handles btnNP_Detail.Click
        Try
            Dim frmPT As New frm_FIN_PaymentTypeMulty(m_Bill)
            frmPT.LoadData(m_Bill, FRM_DB_MODE.dbShow)
            frmPT.ShowDialog()
            frmPT.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' While editing, the description list acts as a picker. Outside editing, it opens with its
    ''' first argument False and any result is ignored.
    ''' </summary>
    Private Sub btnListDescriptions_Click(sender As Object, e As EventArgs) Handles btnListDescriptions.Click
        Try
            If (m_mode <> FRM_DB_MODE.dbShow) Then
                Dim ListDesc As New frm_ITEM_LIST(True, LIST_TYPE.DESCRIPTION_LIST, True, 850, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
                If ListDesc.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Only a chosen id above 0 is appended, so closing with OK and no real choice
                    ' changes nothing.
                    If (ListDesc.CHOSED_ID > 0) Then
                        txtDescription.Text = txtDescription.Text & vbNewLine & ListDesc.CHOSED_OPIS
                        ' Trim drops the leading line break when the description was empty: ""
                        ' plus a new line plus "X" becomes "X".
                        txtDescription.Text = txtDescription.Text.Trim
                    End If
                End If
                ListDesc.Dispose()
            Else
                Dim ListDesc As New frm_ITEM_LIST(False, LIST_TYPE.DESCRIPTION_LIST, True, 850, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
                ListDesc.ShowDialog()
                ListDesc.Dispose()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The grid data source is handed to the bill as dtImput before the dialog opens, so the dialog
    ''' works on the current rows. The bill is recalculated only on OK.
    ''' </summary>
    Private Sub btnPP_Click(sender As Object, e As EventArgs) Handles btnPP.Click
        Try
            m_Bill.dtImput = m_dtDataSource
            Dim frm As New frm_FIN_PP_BILL(m_Bill, m_mode)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Call Recalculate_Bill()
            End If

            'Opis
            If (txtDescription.Text.IndexOf(G_PP_Description) = -1) And m_Bill.PP_IZNOS > 0 Then
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION & vbNewLine & G_PP_Description
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Trim
                Me.txtDescription.Text = m_Bill.DESCRIPTION
            ElseIf m_Bill.PP_IZNOS <= 0 Then
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Replace(G_PP_Description, "")
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Trim
                Me.txtDescription.Text = m_Bill.DESCRIPTION
            End If

            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reuses the main button's handler, so both buttons behave the same.
    ''' </summary>
    Private Sub btnPP2_Click(sender As Object, e As EventArgs) Handles btnPP2.Click
        btnPP_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Does nothing when the RABAT column is not editable. Otherwise it writes one entered value
    ''' into RABAT on every top-level grid row; entering 10 sets 10 on each row. Exceptions here are
    ''' caught and not shown.
    ''' </summary>
    Private Sub btnDiscount_Click(sender As Object, e As EventArgs) Handles btnDiscount.Click
        Try
            If grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.NoEdit Then Exit Sub

            Dim frm As New frm_HELP_NUMERIC_orig("Unesite iznos željenog popusta na sve stavke!", 0, True, 2, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                For i As Integer = 0 To grdStavke.Rows.Count - 1
                    grdStavke.Rows(i).Cells("RABAT").Value = frm.CHOSED_VALUE
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Prints the delivery note without prices in dbShow mode. When ShowReportPreview is set it
    ''' previews; otherwise it sends one copy straight to the printer with an empty path. In both
    ''' cases bwFileSave starts only after a successful fill.
    ''' </summary>
    Private Sub btnOtpremnicaBezCijena_Click(sender As Object, e As EventArgs)
        Try
            If m_mode = FRM_DB_MODE.dbShow Then
                If My.Settings.ShowReportPreview Then
                    m_frmRep = New frm_Report
                    If m_frmRep.FIN_ISPIS_R_Otpremnica(m_frmRep.rptViewer.LocalReport, m_Bill) Then
                        m_frmRep.ShowDialog()
                        bwFileSave = New System.ComponentModel.BackgroundWorker()
                        bwFileSave.RunWorkerAsync()
                    End If
                Else
                    Dim LocRep As New LocalReport
                    Dim frm As New frm_Report
                    If frm.FIN_ISPIS_R_Otpremnica(LocRep, m_Bill) Then
                        Dim PrintRep As New BASE_PrintReport
                        PrintRep.PrintReport(LocRep, 1, "", "")
                        bwFileSave = New System.ComponentModel.BackgroundWorker()
                        bwFileSave.RunWorkerAsync()
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the delivery-note handler above, using the return form report instead.
    ''' </summary>
    Private Sub btnObrazac_POVRAT_Click(sender As Object, e As EventArgs)
        Try
            If m_mode = FRM_DB_MODE.dbShow Then
                If My.Settings.ShowReportPreview Then
                    m_frmRep = New frm_Report
                    If m_frmRep.FIN_ISPIS_Obrazac_POVRAT(m_frmRep.rptViewer.LocalReport, m_Bill) Then
                        m_frmRep.ShowDialog()
                        bwFileSave = New System.ComponentModel.BackgroundWorker()
                        bwFileSave.RunWorkerAsync()
                    End If
                Else
                    Dim LocRep As New LocalReport
                    Dim frm As New frm_Report
                    If frm.FIN_ISPIS_Obrazac_POVRAT(LocRep, m_Bill) Then
                        Dim PrintRep As New BASE_PrintReport
                        PrintRep.PrintReport(LocRep, 1, "", "")
                        bwFileSave = New System.ComponentModel.BackgroundWorker()
                        bwFileSave.RunWorkerAsync()
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Printing is started on the POS form before it is shown, and no mode check applies here.
    ''' </summary>
    Private Sub btnPrint_POS_Click(sender As Object, e As EventArgs) Handles btnPrint_POS.Click
        Try
            Dim FORM As New frm_PUBLIC_print_POS("ISPIS RAČUNA", m_Bill.Fisk_total)
            FORM.StartPrint_KONOBAR_TISAK_RACUNA(m_Bill)
            FORM.ShowDialog()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the detail of the reservation linked to this bill.
    ''' </summary>
    Private Sub lblRezervacija_Click(sender As Object, e As EventArgs) Handles lblRezervacija.Click
        ShowRezervationeDetail(m_Bill.REZERVACIJA_ID)
    End Sub
    ''' <summary>
    ''' On OK with an active row, stores the chosen specification id and name. SetBillSpecification
    ''' is then called to apply it.
    ''' </summary>
    Private Sub btnBilSpec_Click(sender As Object, e As System.EventArgs) Handles btnBilSpec.Click
        Dim FRM_LISTA As New frm_ITEM_LIST(True, LIST_TYPE.BILL_SPECIFICATION, False, 550, 3, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
        If FRM_LISTA.ShowDialog() = DialogResult.OK Then
            If FRM_LISTA.grdItems.ActiveRow IsNot Nothing Then
                m_Bill.BS_ID = FRM_LISTA.CHOSED_ID
                lblBilSpec.Text = FRM_LISTA.CHOSED_NAME
                SetBillSpecification()
            End If
        End If
        FRM_LISTA.Dispose()
    End Sub
    ''' <summary>
    ''' Loads the payment slips for this bill through the GET_FIN_UPLATNICE action, filtered by
    ''' BILL_ID. When isOK is set, the ResObj table feeds the slip report. Otherwise the worker's
    ''' error message is shown.
    ''' </summary>
    Private Sub btnPrintHUB3_Click(sender As Object, e As System.EventArgs) Handles btnPrintHUB3.Click
        Try
            Dim FILTER As New BASE_FILTER
            FILTER.BILL_ID = m_Bill.ID
            Dim FRM_BASE_DB_Get As New frm_BASE_DB_Get
            FRM_BASE_DB_Get.SetAction(ACTION_SQL.GET_FIN_UPLATNICE, FILTER)
            FRM_BASE_DB_Get.ShowDialog()
            If FRM_BASE_DB_Get.isOK Then
                Dim dt As DataTable = FRM_BASE_DB_Get.ResObj
                Dim FROM_PRINT As New frm_Report
                If FROM_PRINT.FIN_ISPIS_Uplatnice(FROM_PRINT.rptViewer.LocalReport, dt, False) Then
                    FROM_PRINT.ShowDialog()
                End If
            Else
                MessageBox.Show(FRM_BASE_DB_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            FRM_BASE_DB_Get.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Requires the service licence. The filter is limited to the bill's company, with payment
    ''' filtering on, and the list form chosen depends on the service order type setting.
    ''' </summary>
    Private Sub btnSNList_Click(sender As Object, e As System.EventArgs) Handles btnSNList.Click
        Try
            If Not G_LicenceStruct.IS_Servis_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If
            Dim FILTER As New BASE_FILTER

            FILTER.KorisnikID = 0
            FILTER.Korisnik = ""
            FILTER.IS_PLACANJE = True
            FILTER.PLACANJE_INDEX = 1
            FILTER.CompanyID = m_Bill.COMPANY_ID
            FILTER.CompanyName = m_Bill.COMPANY_NAME

            ' Because of the Or, SER_HAVE_OPERACIJE selects the AUTO list even when the type index
            ' is 0. The BASE list opens only for index 0 without operations. Other indexes without
            ' operations open nothing.
            If G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 1 Or G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 3 _
                 Or G_Postavke_DB.SER_HAVE_OPERACIJE Then
                Dim frm As New frm_SER_ServisniNalogList_Administration_AUTO(FILTER, True, 0, False)
                If frm.ShowDialog = DialogResult.OK Then
                    If frm.grdItems.ActiveRow IsNot Nothing Then
                        m_Bill.SERVICE_NALOG_ID = frm.CHOSED_ID
                        lblServisniNalog.Text = frm.CHOSED_NAME
                    End If
                End If
            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 0 Then 'Servisni nalog bez operacija

                Dim frm As New frm_SER_ServisniNalogList_Administration_BASE(FILTER, True, False)

                If frm.ShowDialog = DialogResult.OK Then
                    If frm.grdItems.ActiveRow IsNot Nothing Then
                        m_Bill.SERVICE_NALOG_ID = frm.CHOSED_ID
                        lblServisniNalog.Text = frm.CHOSED_NAME
                    End If
                End If

            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 2 Then 'Servis POLOVNIH AUTOMOBILA

            End If



        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same company and payment filter as the service order picker, and stores the chosen
    ''' seller order id on the bill.
    ''' </summary>
    Private Sub btnListSO_Click(sender As Object, e As EventArgs) Handles btnListSO.Click
        Try
            Dim FILTER As New BASE_FILTER

            FILTER.KorisnikID = 0
            FILTER.Korisnik = ""
            FILTER.IS_PLACANJE = True
            FILTER.PLACANJE_INDEX = 1
            FILTER.CompanyID = m_Bill.COMPANY_ID
            FILTER.CompanyName = m_Bill.COMPANY_NAME
            Dim frm As New frm_FIN_SellerOrderList_Administration(FILTER, True)
            If frm.ShowDialog = DialogResult.OK Then
                If frm.grdItems.ActiveRow IsNot Nothing Then
                    m_Bill.SO_ID = frm.CHOSED_ID
                    lblSellerOrder.Text = frm.CHOSED_NAME
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Available only when profit centres are enabled in the database settings. The chosen id and
    ''' name are written to the bill, and the name is also shown on the label.
    ''' </summary>
    Private Sub btnListProfitniCentri_Click(sender As Object, e As EventArgs) Handles btnListProfitniCentri.Click
        Try
            If Not G_Postavke_DB.FIN_HAVE_PROFITNI_CENTAR Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm As New frm_ITEM_LIST(True, LIST_TYPE.PROFITNI_CENTAR_LIST, False, 550, 1, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frm.grdItems.ActiveRow IsNot Nothing Then
                    m_Bill.PROFITNI_CENTAR_ID = frm.CHOSED_ID
                    lblProfitniCentar.Text = frm.CHOSED_NAME
                    m_Bill.PROFITNI_CENTAR = frm.CHOSED_NAME
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
