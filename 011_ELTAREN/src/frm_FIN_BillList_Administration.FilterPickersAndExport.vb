' Handles the bill-list form's filter pickers, grid tools, Excel export and batch A4 printing.
' Each filter checkbox shows its panel and, once m_FORM_LOADED is set, opens the matching picker
' dialog. The picker's chosen ID and name go into the shared m_Filter object and are echoed on a
' label. The Excel export and the fiscal check work from what grdItems and m_dvResult already
' hold. bwPrint_A4 walks m_dvResult on a worker thread, reporting each row index to _FRM_PROGRESS.
' Creating a bill passes m_Filter to NewBill and then reruns the search.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Microsoft.Reporting.WinForms

Imports System.Data.SqlClient

Imports DRATATO.mod_Global
Imports DRATATO.ModDBAdapter
Imports DRATATO.mod_Functions
Imports DRATATO.Mod_Main
Imports DRATATO.BASE_PrintReport
Imports DRATATO.mod_Language


Partial Public Class frm_FIN_BillList_Administration
    Inherits System.Windows.Forms.Form

#Region " EVENTS "
    ''' <summary>
    ''' Opens the payment-type list in selection mode. Only a positive CHOSED_PT_ID overwrites the
    ''' filter, so a cancelled or empty choice keeps the previous payment type and label.
    ''' </summary>
    Private Sub btnListNacinPlacanja_Click(sender As Object, e As EventArgs) Handles btnListNacinPlacanja.Click
        Try
            Dim frm As New DRATATO.frm_BASE_PaymentTypeista(True, False, False, False, False)

            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                If frm.CHOSED_PT_ID > 0 Then
                    m_Filter.PAYMENT_TYPE_ID = frm.CHOSED_PT_ID
                    m_Filter.PAYMENT_TYPE = frm.CHOSED_PT_NAME
                    lblNacinPlacanja.Text = m_Filter.PAYMENT_TYPE
                End If
            End If
            ' Forms shown with ShowDialog are not disposed when they close, so each picker is
            ' disposed here after its values have been read.
            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The panel follows the checkbox at any time, but the picker opens only after m_FORM_LOADED is
    ''' set, so changes made during loading never open a dialog. Unchecking only hides the panel and
    ''' leaves the m_Filter values as they were.
    ''' </summary>
    Private Sub cbUser_CheckedChanged(sender As Object, e As EventArgs) Handles cbUser.CheckedChanged
        panUser.Visible = cbUser.Checked

        If cbUser.Checked And m_FORM_LOADED Then btnListUsers_Click(Nothing, Nothing)
    End Sub
    Private Sub cbNacinPlacanja_CheckedChanged(sender As Object, e As EventArgs) Handles cbNacinPlacanja.CheckedChanged
        panNacinPlacanja.Visible = cbNacinPlacanja.Checked

        If cbNacinPlacanja.Checked And m_FORM_LOADED Then btnListNacinPlacanja_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Without the export right the handler returns silently. Cancelling the save dialog also ends
    ''' it before any workbook is built.
    ''' </summary>
    Private Sub btnExportExcel_Click(sender As Object, e As EventArgs) Handles btnExportExcel.Click
        Try
            If G_Korisnik_Logged.CanExportToExcell = False Then Exit Sub

            Dim saveCustomerDialog As New SaveFileDialog()

            With saveCustomerDialog
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            Dim strFileName As String

            If saveCustomerDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                strFileName = saveCustomerDialog.FileName
            Else
                Exit Sub
            End If

            ' Builds a new workbook with one sheet named "Racuni": the filter description goes in
            ' the first cell and the grid follows from the next row.
            Dim mWorkBook = New Infragistics.Documents.Excel.Workbook
            Dim mWorksheet As Infragistics.Documents.Excel.Worksheet = mWorkBook.Worksheets.Add("Racuni")

            ' Top row with big font
            mWorksheet.Rows(0).Cells(0).CellFormat.Font.Color = System.Drawing.Color.DarkBlue
            mWorksheet.Rows(0).Cells(0).CellFormat.Font.Height = 300

            ' m_FilterIspis holds the text describing the active filter, so the file records which
            ' selection the rows came from.
            mWorksheet.Rows(0).Cells(0).Value = m_FilterIspis

            ' Export the grid starting on cell 1,1 (below the big intro text)
            Me.UltraGridExcelExporter1.Export(grdItems, mWorksheet, 1, 0)

            ' Save the workbook and open it in Excel.
            mWorkBook.Save(strFileName)

            Cursor.Current = System.Windows.Forms.Cursors.Default

            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & strFileName & vbCrLf & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim p As New Process()
                ' FileName is the workbook itself, so the shell's file association picks the
                ' program to start. Arguments pass the quoted path plus /e to that program.
                p.StartInfo.Arguments = ControlChars.Quote & strFileName & ControlChars.Quote & " /e"
                p.StartInfo.FileName = strFileName
                p.Start()
            End If
        Catch ex As Exception
            ' Export failures appear as an information box here rather than through
            ' SHOW_EXCEPTION_MESSAGE.
            Cursor.Current = System.Windows.Forms.Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Pressing Enter in the search box runs the same search as the Find button.
    ''' </summary>
    Private Sub txtFind_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFind.KeyDown
        If e.KeyCode = Keys.Enter Then btnFind_Click(Nothing, Nothing)
    End Sub
    Private Sub cbFiskalizacijaDetail_CheckedChanged(sender As Object, e As EventArgs) Handles cbFiskalizacijaDetail.CheckedChanged
        ' Rebuilds the grid layout by calling the layout handler directly with null arguments, so
        ' that handler must not depend on sender or e.
        grdOffers_InitializeLayout(Nothing, Nothing)
    End Sub
    Private Sub cbPoslovniProstor_CheckedChanged(sender As Object, e As EventArgs) Handles cbPoslovniProstor.CheckedChanged
        panPoslovniProstor.Visible = cbPoslovniProstor.Checked

        If cbPoslovniProstor.Checked And m_FORM_LOADED Then btnListaPoslovniProstori_Click(Nothing, Nothing)
    End Sub
    Private Sub cbNU_CheckedChanged(sender As Object, e As EventArgs) Handles cbNU.CheckedChanged
        panNU.Visible = cbNU.Checked

        If cbNU.Checked And m_FORM_LOADED Then btnListNU_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Unlike the other pickers, any OK result is copied into m_Filter here, with no check that
    ''' CHOSED_NU_ID is positive.
    ''' </summary>
    Private Sub btnListNU_Click(sender As Object, e As EventArgs) Handles btnListNU.Click
        Try
            Dim frm As New frm_FIS_NaplatniUredjajLista(True, Nothing)

            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                LBLNU.Text = frm.CHOSED_OZNAKA_NU
                m_Filter.NAPLATNI_UREDJAJ_ID = frm.CHOSED_NU_ID
                m_Filter.NAPLATNI_UREDJAJ = frm.CHOSED_OZNAKA_NU
            End If

            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnListaPoslovniProstori_Click(sender As Object, e As EventArgs) Handles btnListaPoslovniProstori.Click
        Try
            Dim frm As New frm_FIS_PoslovniProstorLista(True)

            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' Same rule as the payment-type picker: only a positive ID replaces the
                ' business-premises filter.
                If frm.CHOSED_ID > 0 Then
                    m_Filter.POSLOVNI_PROSTOR_ID = frm.CHOSED_ID
                    m_Filter.POSLOVNI_PROSTOR = frm.CHOSED_NAME
                    lblPoslovniProstor.Text = frm.CHOSED_NAME
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#Region " EVENTS grdItems "
    ''' <summary>
    ''' Enter does one of two things. In selection mode (bIsSelectActive) it confirms the active row
    ''' as btnOK would; otherwise it opens the bill detail.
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
#End Region

#Region " PRINT "
    ''' <summary>
    ''' Runs on the worker thread and prints every row of m_dvResult in view order. Each bill is
    ''' loaded by BL_ID, rendered into a LocalReport by frm_Report.FIN_ISPIS_Racun, and printed
    ''' through BASE_PrintReport with m_broj_ispisa and m_path_save. A failure on one row is
    ''' reported and the loop moves on. Cancellation is checked before each row.
    ''' </summary>
    Private Sub bwPrint_A4_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwPrint_A4.DoWork
        Dim ID As Integer

        For i As Integer = 0 To m_dvResult.Count - 1
            Try
                If bwPrint_A4.CancellationPending Then
                    Exit For
                Else
                    'ISPIS
                    ID = GetValue(m_dvResult.Item(i).Row, "BL_ID")

                    Dim x As New FIN_Bill(ID)

                    Dim rpt As New LocalReport
                    Dim frm As New frm_Report


                    ' bEUR is set only when EUR bill offers are enabled and the company country is
                    ' not blank. For example, " hrvatska " trims and uppercases to HRVATSKA and
                    ' stays False, while "Slovenija" gives True.
                    Dim bEUR As Boolean = False

                    If G_Postavke_DB.FIN_HAVE_EUR_BILL_PONUDA Then
                        If Not x.COMPANY_COUNTRY.Trim = "" Then
                            If Not x.COMPANY_COUNTRY.Trim.ToUpper = "HRVATSKA" Then
                                bEUR = True
                            End If
                        End If
                    End If

                    ' A base currency of EUR always turns bEUR off, whatever the country check
                    ' above decided.
                    If G_Postavke_DB.BASE_VALUTA_ISO = "EUR" Then bEUR = False

                    ' Printing happens only when FIN_ISPIS_Racun returns True; the report form and
                    ' report are disposed either way.
                    If frm.FIN_ISPIS_Racun(rpt, x, bEUR, True, False) Then
                        Dim prnt As New DRATATO.BASE_PrintReport
                        prnt.PrintReport(rpt, m_broj_ispisa, m_path_save, "")
                    End If
                    frm.Dispose()
                    rpt.Dispose()
                End If
            Catch ex As Exception
                ' ID is declared outside the loop, so the message carries the value assigned most
                ' recently.
                Dim sMsg As String = "BL_ID " & ID & ": " & ex.Message
                ' The worker thread must not touch controls, so the message is marshalled to the
                ' UI thread. Invoke waits until that call returns before the loop continues.
                Me.Invoke(New MethodInvoker(Sub() SHOW_EXCEPTION_MESSAGE(sMsg)))
            End Try
            ' Sits outside the Try, so every row that was attempted, including one that failed,
            ' advances the progress. The row index travels in UserState with 0 as the percentage.
            ' A cancelled run leaves the loop before this call.
            bwPrint_A4.ReportProgress(0, i)
        Next
    End Sub
    ''' <summary>
    ''' Runs on the UI thread. It skips the update if the progress form is gone or disposed and
    ''' ignores any error, so progress display can never stop printing.
    ''' </summary>
    Private Sub bwPrint_A4_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bwPrint_A4.ProgressChanged
        Try
            If Not _FRM_PROGRESS Is Nothing Then
                If Not _FRM_PROGRESS.IsDisposed Then
                    _FRM_PROGRESS.SetProgres(CType(e.UserState, Integer), 0)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Closes the progress form after the loop ends. The folder in m_path_save is opened only if
    ''' that form was still undisposed and the path is not blank. Any error here is swallowed.
    ''' </summary>
    Private Sub bwPrint_A4_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwPrint_A4.RunWorkerCompleted
        Try
            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()
                If Not m_path_save.Trim = "" Then
                    System.Diagnostics.Process.Start(m_path_save.Trim)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region " CLANARINA ID CARD "
    ''' <summary>
    ''' Requires the membership module licence. The card list is opened in selection mode, and any
    ''' positive chosen ID becomes the card filter.
    ''' </summary>
    Private Sub btnList_CLANSKA_ISKAZNICA_Click(sender As Object, e As EventArgs) Handles btnList_CLANSKA_ISKAZNICA.Click
        Try
            If G_LicenceStruct.IS_Clanarine_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim frm As New frm_ITEM_LIST(True, 5, True, 700, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)

            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                If frm.CHOSED_ID > 0 Then
                    lblCLANSKA_ISKAZNICA.Text = frm.CHOSED_NAME
                    m_Filter.CLANSKA_ISKAZNICA_ID = frm.CHOSED_ID
                    m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION = frm.CHOSED_NAME
                End If
            Else
                ' A cancelled dialog clears the card filter, so a CLANSKA_ISKAZNICA_ID of 0 means
                ' no card is chosen.
                lblCLANSKA_ISKAZNICA.Text = ""
                m_Filter.CLANSKA_ISKAZNICA_ID = 0
                m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION = ""
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub lblCLANSKA_ISKAZNICA_Click(sender As Object, e As EventArgs) Handles lblCLANSKA_ISKAZNICA.Click
        ' The detail view opens only when a card is chosen, which means a positive ID.
        If m_Filter.CLANSKA_ISKAZNICA_ID > 0 Then
            Try
                ShowMembershipCardlDetail(m_Filter.CLANSKA_ISKAZNICA_ID)
            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
    End Sub
#End Region

#Region " DOKUMENT "
    Private Sub cbDokument_CheckedChanged(sender As Object, e As EventArgs) Handles cbDokument.CheckedChanged
        panDocument.Visible = cbDokument.Checked

        If cbDokument.Checked And m_FORM_LOADED Then btnDocumentList_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Only a positive CHOSED_ID replaces the document filter, its name and the label.
    ''' </summary>
    Private Sub btnDocumentList_Click(sender As Object, e As EventArgs) Handles btnDocumentList.Click
        Try
            Dim frm As New frm_ITEM_LIST(True, 1, False, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)

            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                If frm.CHOSED_ID > 0 Then
                    m_Filter.DOKUMENT_ID = frm.CHOSED_ID
                    m_Filter.DOKUMENT = frm.CHOSED_NAME
                    lblDocument.Text = frm.CHOSED_NAME
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region
    Private Sub panNU_Paint(sender As Object, e As PaintEventArgs) Handles panNU.Paint

    End Sub

#Region " BILL SPECIFICATION "
    ''' <summary>
    ''' The panel follows the checkbox; after load, checking it opens the bill-specification picker
    ''' at once.
    ''' </summary>
    Private Sub cbBillSpecificarion_CheckedChanged(sender As Object, e As EventArgs) Handles cbBillSpecificarion.CheckedChanged
        panBillSpecificarion.Visible = cbBillSpecificarion.Checked
        If cbBillSpecificarion.Checked And m_FORM_LOADED Then btnListBillSpecificarion_Click(Nothing, Nothing)
    End Sub
    Private Sub btnListBillSpecificarion_Click(sender As Object, e As EventArgs) Handles btnListBillSpecificarion.Click
        Try
            Dim frm As New frm_ITEM_LIST(True, VRSTE_TYPE.BILL_SPECIFIFCATION, False, 550, 2, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Here the picker's active row decides, not a positive ID. Any selected row copies
                ' CHOSED_ID and CHOSED_NAME into VRSTA_ID and VRSTA.
                If Not frm.grdItems.ActiveRow Is Nothing Then
                    m_Filter.VRSTA_ID = frm.CHOSED_ID
                    m_Filter.VRSTA = frm.CHOSED_NAME
                    lblBillSpecificarion.Text = frm.CHOSED_NAME
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

    Private Sub btnFiskalCheck_Click(sender As Object, e As EventArgs) Handles btnFiskalCheck.Click
        Try
            ' Passes m_dvResult.Table, the DataTable behind the view, so any row filter or sort on
            ' the view does not apply to the check.
            Dim frm As New frm_ITEM_GRID_FIN(17, m_dvResult.Table, True, False, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region " KONTAKT "
    Private Sub cbKontakt_CheckedChanged(sender As Object, e As EventArgs) Handles cbKontakt.CheckedChanged
        panKontakt.Visible = cbKontakt.Checked

        If cbKontakt.Checked And m_FORM_LOADED Then btnListContacts_Click(Nothing, Nothing)
    End Sub
    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try
            Dim frm As DRATATO.frm_BASE_ContactList
            ' With the company filter checked, the contact list opens scoped to m_Filter's
            ' company; otherwise it opens unscoped with ID 0 and an empty name.
            If cbCompany.Checked Then
                frm = New DRATATO.frm_BASE_ContactList(m_Filter.CompanyID, m_Filter.CompanyName, True)
            Else
                frm = New DRATATO.frm_BASE_ContactList(0, "", True)
            End If
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' On OK both contact and company fields are overwritten from the dialog, so
                ' picking a contact can also change the company filter and label.
                m_Filter.ContactName = frm.CHOSED_CONTACT_NAME
                lblContact.Text = frm.CHOSED_CONTACT_NAME
                m_Filter.ContactID = frm.CHOSED_CONTACT_ID

                m_Filter.CompanyName = frm.CHOSED_COMPANY_NAME
                lblCompany.Text = frm.CHOSED_COMPANY_NAME

                m_Filter.CompanyID = frm.CHOSED_COMPANY_ID
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub lblContact_Click(sender As Object, e As EventArgs) Handles lblContact.Click
        Try
            ' Opens the contact detail for whatever ContactID m_Filter holds at the moment.
            ShowContactDetail(m_Filter.ContactID, 2, False)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        Try
            ' Flips the shared flag in G_Postavke_LOCAL and reapplies it to the grid; any error is
            ' ignored.
            G_Postavke_LOCAL.FIN_ART_LIST_COLUMN_FILTER_ACTIVE = Not G_Postavke_LOCAL.FIN_ART_LIST_COLUMN_FILTER_ACTIVE

            SetFilterGrid()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Applies FIN_ART_LIST_COLUMN_FILTER_ACTIVE to grdItems. When on, the grid shows a filter row
    ''' and the button shows the cancel image. When off, filtering is disabled and every band's
    ''' column filters are cleared, so rows hidden by earlier filters show again.
    ''' </summary>
    Sub SetFilterGrid()
        Try
            If G_Postavke_LOCAL.FIN_ART_LIST_COLUMN_FILTER_ACTIVE Then
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
                grdItems.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
                grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = CType(15, FilterOperatorDefaultValue)
                grdItems.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
                grdItems.DisplayLayout.Override.FilterClearButtonLocation = CType(3, FilterClearButtonLocation)
            Else
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER
                grdItems.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.False

                Dim band As UltraGridBand
                For i As Int32 = 0 To grdItems.DisplayLayout.Bands.Count - 1
                    band = grdItems.DisplayLayout.Bands(i)
                    band.ColumnFilters.ClearAllFilters()
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

#Region " PROFITNI CENTAR "
    Private Sub btnListProfitniCentri_Click(sender As Object, e As EventArgs) Handles btnListProfitniCentri.Click
        Try
            ' Without the profit-centre option the picker is refused before any dialog opens.
            If G_Postavke_DB.FIN_HAVE_PROFITNI_CENTAR = False Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm As New frm_ITEM_LIST(True, VRSTE_TYPE.MJESTO_TROSKA, False, 550, 1, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' As with bill specification, the active row in the picker decides whether
                ' MJESTO_TROSKA_ID and its name are replaced.
                If Not frm.grdItems.ActiveRow Is Nothing Then
                    m_Filter.MJESTO_TROSKA_ID = frm.CHOSED_ID
                    lblProfitniCentar.Text = frm.CHOSED_NAME
                    m_Filter.MJESTO_TROSKA = frm.CHOSED_NAME
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub cbProfitniCentar_CheckedChanged(sender As Object, e As EventArgs) Handles cbProfitniCentar.CheckedChanged
        panProfitniCentar.Visible = cbProfitniCentar.Checked

        If cbProfitniCentar.Checked And m_FORM_LOADED Then btnListProfitniCentri_Click(Nothing, Nothing)
    End Sub
#End Region

    ''' <summary>
    ''' Colours the DAYS_PASS cell of each row as it is initialised. A value of -3 turns red, while
    ''' 0 or 12 turn green. An error, such as a missing column, leaves the row unchanged.
    ''' </summary>
    Private Sub grdItems_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try
            Dim iValue As Integer = GetValue(e.Row, "DAYS_PASS")

            If iValue < 0 Then
                e.Row.Cells("DAYS_PASS").Appearance.ForeColor = Color.Red
            Else
                e.Row.Cells("DAYS_PASS").Appearance.ForeColor = Color.Green
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnAddVrsta_Click(sender As Object, e As EventArgs) Handles btnAddVrsta.Click
        Try
            ' Three gates run in order and each stops the handler: a closed year, a user without
            ' the bill-administration right, and a registered BackOffice licence.
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf &
                             "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If G_LicenceStruct.IS_BackOffice_Registered Then
                MessageBox.Show("Nedostupna opcija." & vbCrLf &
                            "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The bill-specification choice is optional: cancelling leaves BILL_SPECIFICATION_ID
            ' as it was, and the bill is still created.
            Dim frms As New frm_ITEM_LIST(True, VRSTE_TYPE.BILL_SPECIFIFCATION, False, 550, 3, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If frms.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not frms.grdItems.ActiveRow Is Nothing Then
                    m_Filter.BILL_SPECIFICATION_ID = frms.CHOSED_ID
                End If
            End If
            frms.Dispose()

            ' NewBill receives m_Filter, so the current filter and the chosen specification can
            ' feed the new bill.
            If mod_Functions.NewBill(Nothing, Nothing, Nothing, True, Nothing, Nothing, Nothing, m_Filter, Nothing, 0) Then
                ' On success the search is rerun so the new bill is in the grid, then the row
                ' whose BL_ID equals G_LAST_BILL_ID is selected.
                btnFind_Click(Nothing, Nothing)
                GridRowSelect(grdItems, G_LAST_BILL_ID, "BL_ID")
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbSklasiste_CheckedChanged(sender As Object, e As EventArgs) Handles cbSklasiste.CheckedChanged
        panSkladiste.Visible = cbSklasiste.Checked
        ' Checking the warehouse box after load opens the warehouse picker at once.
        If cbSklasiste.Checked And m_FORM_LOADED Then btnListaSkladista_Click(Nothing, Nothing)
    End Sub
    Private Sub btnListaSkladista_Click(sender As Object, e As EventArgs) Handles btnListaSkladista.Click
        Try
            Dim frm As New frm_RM_SkladisteLista(True, 3)

            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If (Not frm.grdItems.ActiveRow Is Nothing) Then
                    ' The name, ID and label are updated only when the selected SKL_ID differs
                    ' from the current filter, so picking the same warehouse again changes
                    ' nothing.
                    If Not m_Filter.SKLADISTE_ID = GetValue(frm.grdItems.ActiveRow, "SKL_ID") Then
                        m_Filter.SKLADISTE = GetValue(frm.grdItems.ActiveRow, "SKL_NAME")
                        m_Filter.SKLADISTE_ID = GetValue(frm.grdItems.ActiveRow, "SKL_ID")
                        lblSkladiste.Text = m_Filter.SKLADISTE
                    End If
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnAlati_Click(sender As Object, e As EventArgs) Handles btnAlati.Click
        Try
            ' Asks for a start date, defaulting to seven days before now, from which e-invoice
            ' statuses are refreshed.
            Dim frms As New DRATATO.frm_HELP_DateTime_ENTER("Unesi datum od kojeg želiš osvježiti statuse eRačuna", Now.AddDays(-7))

            If frms.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Dim myDate As Date = frms.CHOSED_VALUE

                ' FIN_ERACUN_TYPE selects the status updater: the values 5, 6 and 1 each map to
                ' one routine, and any other value is reported as unsupported.
                If G_Postavke_LOCAL.FIN_ERACUN_TYPE = 5 Then
                    eRacun_Pondi_FISKALIZACIJA2_UpdateStatus(myDate, Nothing)
                ElseIf G_Postavke_LOCAL.FIN_ERACUN_TYPE = 6 Then
                    eRacun_Zlatni_RN_FISKALIZACIJA2_UpdateStatus(myDate, Nothing)
                ElseIf G_Postavke_LOCAL.FIN_ERACUN_TYPE = 1 Then
                    eRacun_MER_FISKALIZACIJA2_UpdateStatus(myDate, Nothing)
                Else
                    MessageBox.Show("Nepodržana opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If
            frms.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
