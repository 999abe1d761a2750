' Runs the bill list form's bulk and toolbar actions: printing every bill of the current result
' view to the POS printer or as A4 reports on background workers, adding, opening and deleting
' bills, choosing filter values from picker dialogs, and reversing a range of bills in one pass.
' Both print workers walk m_dvResult row by row and report the row index, which their
' ProgressChanged handlers pass to the shared _FRM_PROGRESS form; their RunWorkerCompleted
' handlers then close and dispose it, so that form is expected to exist before either worker
' starts. m_Filter collects the pickers' choices for the search, and m_FORM_LOADED keeps checkbox
' handlers from opening dialogs or saving settings while the form is still loading.
Imports Infragistics.Documents.Excel
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinEditors
Imports System.Drawing.Printing
Imports System.Net.Http
Imports Newtonsoft
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinTabControl
Imports System.Data.SqlClient.SqlRowsCopiedEventArgs
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language
Imports DRATATO

Partial Public Class frm_MP_BillList
    Inherits System.Windows.Forms.Form


#Region "PRINT BILL_LIST MP_POS"

    ''' <summary>
    ''' Runs on the worker thread: each row's BL_ID is loaded as a FIN_Bill and sent to the POS
    ''' printer. Because the Try wraps the whole loop, the first exception ends the run for all
    ''' remaining bills, and RunWorkerCompleted still fires.
    ''' </summary>
    Private Sub bwPrint_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwPrint.DoWork
        Try
            Init_Config_POS_printer_MAIN()
            Dim i As Integer
            Dim b As FIN_Bill
            ' One printer object, built after the configuration call, is reused for every bill in
            ' the loop.
            Dim myPrinter As New cls_prt_pos_printer(varConfig_InfoObjPrintMain)

            For i = 0 To m_dvResult.Count - 1
                ' Cancellation is checked before each bill, so a bill that is already printing
                ' finishes before the loop exits.
                If bwPrint.CancellationPending = True Then
                    Exit For
                Else

                    b = New FIN_Bill(GetValue(m_dvResult(i).Row, "BL_ID"))

                    myPrinter.PRINT_KONOBAR_TISAK_RACUNA_NO_DELAY(b)

                    ' The percent argument is always 0, and the zero-based index travels in
                    ' UserState; after the third bill, 2 is reported.
                    bwPrint.ReportProgress(0, i)
                End If

            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. It checks for Nothing and for disposal because the progress form may
    ''' already be gone when a late report arrives.
    ''' </summary>
    Private Sub bwPrint_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwPrint.ProgressChanged
        Try
            If _FRM_PROGRESS IsNot Nothing Then
                If Not _FRM_PROGRESS.IsDisposed Then _FRM_PROGRESS.SetProgres(e.UserState, 0)
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Unlike ProgressChanged, this does not check for Nothing, so a missing progress form raises
    ''' an exception that the empty Catch absorbs.
    ''' </summary>
    Private Sub bwPrint_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwPrint.RunWorkerCompleted
        Try

            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()

            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Refuses to create a bill when the year is closed or the user lacks the right. After a
    ''' successful NewBill it reruns the search before selecting G_LAST_BILL_ID, so the new row is
    ''' already in the grid when it is selected.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click

        Try
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim AutoFisk As Boolean = False
            Dim bResult As Boolean = NewBill(Nothing, Nothing, Nothing, AutoFisk, Nothing, Nothing, Nothing, m_Filter, Nothing, 0)
            If bResult = True Then
                btnFind_Click(Nothing, Nothing)
                GridRowSelect(grdItems, G_LAST_BILL_ID, "BL_ID")
            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' The list is searched again only when ShowBillDetail returns True.
    ''' </summary>
    Private Sub btnDetail_Click_1(sender As Object, e As EventArgs) Handles btnDetail.Click
        Try
            If grdItems.ActiveRow Is Nothing Then Return

            Dim ID As Integer = GetValue(grdItems.ActiveRow, "BL_ID")
            If ShowBillDetail(ID) Then btnFind_Click(Nothing, Nothing)

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' With no active row this returns silently, before the rights check and the confirmation
    ''' prompt. Errors go through GetErrorMessage instead of SHOW_EXCEPTION_MESSAGE.
    ''' </summary>
    Private Sub btnDelete_Click_1(sender As Object, e As EventArgs) Handles btnDelete.Click

        Try
            If grdItems.ActiveRow Is Nothing Then Return
            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim iResult As DialogResult = MessageBox.Show("Jeste li sigurni da želite brisati račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If iResult = Windows.Forms.DialogResult.Yes Then
                Dim idBILL As Integer = GetValue(grdItems.ActiveRow, "BL_ID")
                Dim bill As New FIN_Bill(idBILL)
                bill.Delete()
                btnFind_Click(Nothing, Nothing)
            End If

        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try


    End Sub


    ''' <summary>
    ''' The picker opens only after loading, so setting Checked during load just shows or hides the
    ''' panel.
    ''' </summary>
    Private Sub cbPoslovniProstor_CheckedChanged(sender As Object, e As EventArgs) Handles cbPoslovniProstor.CheckedChanged

        panPoslovniProstor.Visible = cbPoslovniProstor.Checked
        If cbPoslovniProstor.Checked And m_FORM_LOADED Then
            btnListaPoslovniProstori_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub cbNaplatniUredjaj_CheckedChanged(sender As Object, e As EventArgs) Handles cbNU.CheckedChanged
        panNU.Visible = cbNU.Checked
        If cbNU.Checked And m_FORM_LOADED Then
            btnListNU_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' On OK, the device picker sets both the device and the premises in m_Filter and on the
    ''' labels, because the dialog returns both.
    ''' </summary>
    Private Sub btnListNU_Click(sender As Object, e As EventArgs) Handles btnListaNU.Click



        Try

            Dim ObjForma As New frm_FIS_NaplatniUredjajLista(True, Nothing)

            Dim DialogResult = ObjForma.ShowDialog()
            If DialogResult = Windows.Forms.DialogResult.OK Then

                ' If the box was unchecked, this raises cbPoslovniProstor_CheckedChanged, which
                ' opens the premises picker first; the assignments below then overwrite whatever
                ' that picker chose with the device's premises.
                cbPoslovniProstor.Checked = True

                m_Filter.NAPLATNI_UREDJAJ_ID = ObjForma.CHOSED_NU_ID
                m_Filter.POSLOVNI_PROSTOR_ID = ObjForma.CHOSED_PP_ID

                m_Filter.NAPLATNI_UREDJAJ = ObjForma.CHOSED_OZNAKA_NU
                m_Filter.POSLOVNI_PROSTOR = ObjForma.CHOSED_OZNAKA_PP

                lblOznaka_NU.Text = ObjForma.CHOSED_OZNAKA_NU
                lblOznaka_PP.Text = ObjForma.CHOSED_OZNAKA_PP


            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        Finally


        End Try

    End Sub

    ''' <summary>
    ''' An OK result with CHOSED_ID of 0 or less leaves the previous premises filter unchanged.
    ''' </summary>
    Private Sub btnListaPoslovniProstori_Click(sender As Object, e As EventArgs) Handles btnListaPoslovniProstori.Click
        'izaberi poslovni prostor 

        Try

            Dim ObjForma As New frm_FIS_PoslovniProstorLista(True)

            Dim DialogResult = ObjForma.ShowDialog()
            If DialogResult = Windows.Forms.DialogResult.OK Then
                If ObjForma.CHOSED_ID > 0 Then
                    m_Filter.POSLOVNI_PROSTOR_ID = ObjForma.CHOSED_ID
                    m_Filter.POSLOVNI_PROSTOR = ObjForma.CHOSED_NAME
                    lblOznaka_PP.Text = ObjForma.CHOSED_NAME

                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        Finally

        End Try

    End Sub
    ''' <summary>
    ''' The setting is saved at once on every change, but not while loading, so the initial
    ''' assignment from the configuration does not trigger a save.
    ''' </summary>
    Private Sub cb_POS_PRINT_TWO_ROWS_CheckedChanged(sender As Object, e As EventArgs) Handles cb_POS_PRINT_TWO_ROWS.CheckedChanged
        Try
            If m_FORM_LOADED Then
                varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ = cb_POS_PRINT_TWO_ROWS.Checked
                Save_varConfig_FISKALIZACIJA_Params()

            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter confirms the row when the form is in selection mode (bIsSelectActive); otherwise it
    ''' opens the bill detail.
    ''' </summary>
    Private Sub grdItems_KeyDown(sender As Object, e As KeyEventArgs) Handles grdItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            If bIsSelectActive Then
                btnOK_Click(Nothing, Nothing)
            Else
                btnDetail_Click(Nothing, Nothing)
            End If


        End If

    End Sub
    ''' <summary>
    ''' Passes m_dvResult.Table, the DataView's underlying table, so rows hidden by the view's
    ''' filter are included too.
    ''' </summary>
    Private Sub btnFiskalCheck_Click(sender As Object, e As EventArgs) Handles btnFiskalCheck.Click

        Try
            Dim frm As New frm_ITEM_GRID_FIN(17, m_dvResult.Table, True, False, False)
            frm.ShowDialog()
            frm.Dispose()

        Catch ex As Exception

        End Try

    End Sub
#Region "BW print A4"
    ''' <summary>
    ''' Each bill has its own Try, so a failing bill is skipped and the loop goes on with the next
    ''' one.
    ''' </summary>
    Private Sub bwPrint_A4_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwPrint_A4.DoWork

        Dim i As Integer
        Dim b As FIN_Bill
        Dim REPORT_BILL As LocalReport
        Dim frm As frm_Report
        For i = 0 To m_dvResult.Count - 1
            Try
                If bwPrint_A4.CancellationPending = True Then
                    Exit For
                Else

                    b = New FIN_Bill(mod_Global.GetValue(m_dvResult(i).Row, "BL_ID"))
                    REPORT_BILL = New LocalReport
                    frm = New frm_Report
                    Dim bisEUR As Boolean = False

                    ' Worked example: with FIN_HAVE_EUR_BILL_PONUDA on, a country of "Austria"
                    ' sets bisEUR, while a blank country or "hrvatska" (compared after ToUpper)
                    ' does not. The next line clears the flag again whenever the base currency is
                    ' EUR.
                    If G_Postavke_DB.FIN_HAVE_EUR_BILL_PONUDA Then
                        If b.COMPANY_COUNTRY.Trim <> "" Then
                            If b.COMPANY_COUNTRY.Trim.ToUpper <> "HRVATSKA" Then
                                bisEUR = True
                            End If

                        End If
                    End If
                    If G_Postavke_DB.BASE_VALUTA_ISO = "EUR" Then bisEUR = False
                    If frm.FIN_ISPIS_Racun(REPORT_BILL, b, bisEUR, True, False) Then
                        Dim objPrint As New BASE_PrintReport()

                        ' m_path_save is shared with RunWorkerCompleted, which opens that path
                        ' after the run.
                        objPrint.PrintReport(REPORT_BILL, m_broj_ispisa, m_path_save, "")


                    End If

                End If


            Catch ex As Exception

            End Try


            ' This sits outside the Try, so progress advances even for bills that failed or were
            ' not printed.
            bwPrint_A4.ReportProgress(0, i)

        Next
    End Sub
    Private Sub bwPrint_A4_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwPrint_A4.ProgressChanged

        Try
            If _FRM_PROGRESS IsNot Nothing Then
                If Not _FRM_PROGRESS.IsDisposed Then
                    _FRM_PROGRESS.SetProgres(e.UserState, 0)
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' After the progress form closes, a non-blank m_path_save is handed to Process.Start, which
    ''' opens it with the shell.
    ''' </summary>
    Private Sub bwPrint_A4_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwPrint_A4.RunWorkerCompleted

        Try

            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()
                If m_path_save.Trim <> "" Then
                    Process.Start(m_path_save.Trim)
                End If

            End If


        Catch ex As Exception

        End Try


    End Sub
#End Region

    ''' <summary>
    ''' Reverses each selected bill: it reloads the bill, turns it into a new bill linked to the
    ''' original, negates its amounts and item quantities, and passes it to InsertAndFiskalBill. The
    ''' outer Try wraps the whole loop, so an exception at bill level silently stops every remaining
    ''' bill.
    ''' </summary>
    Public Sub StornAllBills()
        Try

            Dim dt As New DataTable
            Dim MyConnection As New SqlConnection(G_ConString)
            ' Selects bills with BL_ID strictly between 11 and 317 that neither reverse another
            ' bill nor are named in any bill's BL_ID_STORNED. A second run therefore skips bills
            ' that are already reversed.
            Dim MyCommand As New SqlCommand("select * from bills left join bills as bl_2 on BILLS.BL_ID_STORNED =bl_2.BL_ID where bills.bl_id>11 and bills.bl_id<317 and  bills.BL_ID_STORNED is null and  not bills.BL_ID in(select BILLS.BL_ID_STORNED from bills  where NOT  BILLS.BL_ID_STORNED is null)", MyConnection)
            Dim dAdapter As New SqlDataAdapter
            dAdapter.SelectCommand = MyCommand
            dAdapter.Fill(dt)
            MyConnection.Close()
            Dim i As Integer
            Dim j As Integer
            Dim billID As Integer
            Dim myBill As FIN_Bill
            Dim m_dtItms As DataTable
            For j = 0 To dt.Rows.Count - 1
                billID = mod_Global.GetValue(dt.Rows(j), "BL_ID")
                myBill = New FIN_Bill(billID)
                m_dtItms = CreateAccount_DataSource()
                ' The order matters: the original ID is copied into BILLL_ID_STORNED before ID is
                ' set to 0; swapped, the link would hold 0.
                myBill.BILLL_ID_STORNED = myBill.ID
                myBill.ID = 0
                myBill.Fisk_uuid = Guid.NewGuid().ToString
                myBill.DATE_DOCUMENT = Now
                myBill.DATE_DELIVERED = Now
                myBill.DATE_VALUTA = Now
                myBill.DATE_CREATED = Now


                ' Header amounts only change sign, so a total of 125.00 becomes -125.00.
                ' PP_PERCENTAGE keeps its value, since a rate is not negated.
                myBill.BL_TOTAL1 = -myBill.BL_TOTAL1
                myBill.BL_TOTAL2 = -myBill.BL_TOTAL2
                myBill.BL_TOTAL3 = -myBill.BL_TOTAL3
                myBill.Fisk_total = -myBill.Fisk_total
                myBill.PRICE = -myBill.PRICE
                myBill.PDV = -myBill.PDV
                myBill.PRICE_TOTAL = -myBill.PRICE_TOTAL


                m_dtItms.Rows.Clear()
                Dim row As DataRow
                myBill.DESCRIPTION = "Storno računa: " & myBill.BROJRACUNA

                myBill.PP_OSNOVICA = -myBill.PP_OSNOVICA


                myBill.PP_PERCENTAGE = myBill.PP_PERCENTAGE


                myBill.PP_IZNOS = -myBill.PP_IZNOS


                myBill.dtImput = m_dtItms
                For i = 0 To myBill.dtArticals.Rows.Count - 1
                    Try

                        ' Each article row of the original bill becomes an input row. Only
                        ' QUANTITY and TOTAL are negated and unit prices stay positive, so the
                        ' negative quantity carries the sign into derived totals.
                        row = m_dtItms.Rows.Add()
                        row("ID") = 0
                        row("NAZIV") = myBill.dtArticals.Rows(i)("ART_NAZIV")
                        row("OPIS") = myBill.dtArticals.Rows(i)("BA_ART_OPIS")
                        row("ARTIKAL_ID") = myBill.dtArticals.Rows(i)("BA_ART_ID")
                        row("CODE") = myBill.dtArticals.Rows(i)("ART_SIFRA")
                        row("QUANTITY") = -myBill.dtArticals.Rows(i)("BA_COUNT")
                        row("RABAT") = myBill.dtArticals.Rows(i)("BA_DISCOUNT")
                        row("JED_MJERE") = myBill.dtArticals.Rows(i)("BA_MJERA")
                        row("PRICE") = GetValue(myBill.dtArticals.Rows(i), "BA_PRICE")
                        row("MPC") = GetValue(myBill.dtArticals.Rows(i), "BA_MPC")
                        row("ART_PN") = GetValue(myBill.dtArticals.Rows(i), "BA_PN")
                        row("ART_BAR_KOD") = GetValue(myBill.dtArticals.Rows(i), "ART_BAR_KOD")
                        'mora ostati prije rabata !!!
                        row("PRICE_RABAT") = GetValue(myBill.dtArticals.Rows(i), "BA_PRICE") - ((GetValue(myBill.dtArticals.Rows(i), "BA_PRICE") * GetValue(myBill.dtArticals.Rows(i), "BA_DISCOUNT")) / 100)
                        row("TOTAL") = -GetValue(myBill.dtArticals.Rows(i), "BA_STAVKA_VP")
                        row("PDV") = GetValue(myBill.dtArticals.Rows(i), "TAX_VALUE")
                        row("PNP") = GetValue(myBill.dtArticals.Rows(i), "TAX_PNP_VALUE")
                        row("PDV_ID") = GetValue(myBill.dtArticals.Rows(i), "BA_TAX_ID")
                        row("DESCRIPTION_ADDITIONAL") = GetValue(myBill.dtArticals.Rows(i), "BA_ART_OPIS2")

                        row("MPC_RABAT") = GetValue(myBill.dtArticals.Rows(i), "BA_MPC_WITH_DISCOUNT")


                        ' With a negative quantity this product is normally negative. Before
                        ' Math.Round to 2 places it is nudged 0.0001 away from zero, so -2.345
                        ' becomes -2.3451 and rounds to -2.35. Zero falls into the Else branch and
                        ' still rounds to 0.
                        row("TOTAL_MPC") = row("MPC_RABAT") * row("QUANTITY")
                        If row("TOTAL_MPC") > 0 Then

                            row("TOTAL_MPC") = Math.Round(row("TOTAL_MPC") + 0.0001, 2)
                        Else
                            row("TOTAL_MPC") = Math.Round(row("TOTAL_MPC") - 0.0001, 2)

                        End If
                        row("DELETED") = False
                        row("DELETE") = "BRIŠI"
                        ' The article is reloaded from its ID to set flags: HAVE_PP is set only
                        ' when PP_IZNOS > 0 and is otherwise left as the row's default, and the
                        ' purchase price is copied only for TAX_IS_PP_MARZA articles.
                        Dim articalID As Integer = row("ARTIKAL_ID")
                        Dim o As New FIN_Artical(articalID)

                        If o.PP_IZNOS > 0 Then
                            row("HAVE_PP") = True
                        End If
                        If o.TAX_IS_PP_MARZA Then
                            row("PP_MARZA_NABAVNA_CIJENA") = o.PRICE_NABAVA
                            row("HAVE_PP_MARZA") = True
                        Else
                            row("PP_MARZA_NABAVNA_CIJENA") = 0
                            row("HAVE_PP_MARZA") = False
                        End If

                        If o.IS_USLUGA Then
                            row("IS_USLUGA") = True
                        Else
                            row("IS_USLUGA") = False
                        End If

                    Catch ex As Exception
                        ' A failing item shows a message and is skipped, and the bill is still
                        ' inserted with the remaining rows.
                        Call SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next

                ' This runs once per selected bill.
                InsertAndFiskalBill(myBill, False)

            Next

        Catch ex As Exception

        End Try
    End Sub

End Class
