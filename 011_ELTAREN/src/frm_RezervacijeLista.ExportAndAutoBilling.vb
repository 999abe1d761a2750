' Exports the order list and runs batch actions on the orders it lists: an Excel export of the
' grid, the selection dialog buttons, the filter pickers, and a menu of batch actions. The grid
' export puts the current filter description above the grid rows. The menu can write an order
' spreadsheet to the temp folder, open the web-shop import or automatic billing forms, or write a
' semicolon-separated GLS label file. The label file and a later status change run on a
' BackgroundWorker. Its three handlers branch on m_OPTION_CHOSED: 3 for the file and 31 for the
' status update. Both steps read the same m_dtResult rows, and a completed file step leads on to
' the status step.
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms
Imports Infragistics.Documents.Excel

Partial Public Class frm_RezervacijeLista
    Inherits System.Windows.Forms.Form

    Private Sub btnExportExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExportExcel.Click

        Try

            ' Users without the export permission get no dialog and no feedback; the click is
            ' simply ignored.
            If G_Korisnik_Logged.CanExportToExcell = False Then Exit Sub

            Dim sfd As New SaveFileDialog
            With sfd
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            Dim strGridPath As String
            ' Any result other than OK, including closing the dialog, ends the export before a
            ' workbook is created.
            If sfd.ShowDialog = DialogResult.OK Then
                strGridPath = sfd.FileName
            Else
                Exit Sub
            End If

            Dim wb As Workbook
            wb = New Workbook

            Dim ws As Worksheet
            ws = wb.Worksheets.Add("Prodajni_nalozi")
            ' Row 0 holds the filter description m_FilterIspis as a large dark-blue title, so the
            ' grid export further down starts at row 1, column 0 to leave it intact.
            ws.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            ws.Rows(0).Cells(0).CellFormat.Font.Height = 300
            ws.Rows(0).Cells(0).Value = m_FilterIspis
            UltraGridExcelExporter1.Export(grdItems, ws, 1, 0)

            wb.Save(strGridPath)

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            ' The confirmation shows the full saved path, and answering Yes opens the file through
            ' the shell.
            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & strGridPath & vbCrLf & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                Dim prc As New Process()
                prc.StartInfo.Arguments = """" & strGridPath & """ /e"
                ' Setting FileName to the .xls path lets Process.Start launch whatever program the
                ' system associates with that extension; the quoted path plus "/e" is passed to it
                ' as arguments.
                prc.StartInfo.FileName = strGridPath
                prc.Start()
            End If

        Catch ex As Exception
            ' Failures from the dialog, export or save are shown as an information box rather than
            ' rethrown, so the form stays usable.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try


    End Sub

    Private Sub lblTitle_Click(sender As Object, e As EventArgs) Handles lblTitle.Click

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Try

            ' Nothing happens without an active row, so Enter or OK on an empty grid leaves the
            ' dialog open.
            If grdItems.ActiveRow IsNot Nothing Then
                ' The caller reads the result from CHOSED_ID, CHOSED_NAME and CHOSED_ROWS.
                ' CHOSED_ROWS holds the grid's selected rows, which can differ from the single
                ' active row used for the ID and name.
                CHOSED_ID = GetValue(grdItems.ActiveRow, "SO_ID")
                CHOSED_NAME = GetValue(grdItems.ActiveRow, "SO_LABEL")
                CHOSED_ROWS = grdItems.Selected.Rows
                ' Assigning DialogResult on a modally shown form closes it and returns OK to the
                ' caller's ShowDialog.
                DialogResult = Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception

        End Try


    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub grdItems_KeyDown(sender As Object, e As KeyEventArgs) Handles grdItems.KeyDown

        ' Enter in the grid acts as confirm when the form is used for picking (bIsSelectActive).
        ' Otherwise it opens the detail view of the row.
        If e.KeyCode = Keys.Enter Then

            If bIsSelectActive = True Then
                btnOK_Click(Nothing, Nothing)
            Else
                btnDetail_Click(Nothing, Nothing)
            End If

        End If

    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter in the search box runs the same search as the Find button.
            btnFind_Click(Nothing, Nothing)
        End If

    End Sub

    Private Sub cbStatus_CheckedChanged(sender As Object, e As EventArgs) Handles cbStatus.CheckedChanged

        ' The panel holding the chosen status is shown only while the filter box is ticked.
        panStatus.Visible = cbStatus.Checked
        ' The m_FORM_LOADED check keeps the picker from popping up when the box is ticked during
        ' form setup. Only a tick made after loading opens the status list at once.
        If cbStatus.Checked = True And m_FORM_LOADED = True Then
            btnStatusLista_Click(Nothing, Nothing)
        End If

    End Sub

    Private Sub btnStatusLista_Click(sender As Object, e As EventArgs) Handles btnStatusLista.Click

        Try
            Dim myList As New frm_FIN_SellerOrderStatusLista(True, False)
            If myList.ShowDialog = DialogResult.OK Then
                If myList.grdItems.ActiveRow IsNot Nothing Then
                    ' The picker's active row supplies both the ID used by the filter and the name
                    ' shown in lblStatus. Cancelling, or confirming without a row, leaves the
                    ' previous filter values untouched.
                    m_Filter.STATUS_ID = GetValue(myList.grdItems.ActiveRow, "SOS_ID")
                    m_Filter.STATUS = GetValue(myList.grdItems.ActiveRow, "SOS_NAZIV")
                    lblStatus.Text = m_Filter.STATUS
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    Private Sub UltraLabel1_Click(sender As Object, e As EventArgs) Handles lblOrgJed.Click

    End Sub

    Private Sub cbOrgJed_CheckedChanged(sender As Object, e As EventArgs) Handles cbOrgJed.CheckedChanged

        ' Same pattern as the status filter: the panel follows the checkbox, and a tick after load
        ' opens the organisation unit picker.
        panOrgJed.Visible = cbOrgJed.Checked
        If cbOrgJed.Checked = True And m_FORM_LOADED = True Then
            btnListOrgJed_Click(Nothing, Nothing)
        End If

    End Sub

    Private Sub btnListOrgJed_Click(sender As Object, e As EventArgs) Handles btnListOrgJed.Click

        Try
            Dim myforma As New frm_BASE_OrganisationUnitLista(True)
            If myforma.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The picker reports its result through CHOSED_ID and CHOSED_NAME, which go into
                ' the filter and the label.
                m_Filter.ORG_UNIT_ID = myforma.CHOSED_ID
                m_Filter.ORG_UNIT_NAME = myforma.CHOSED_NAME
                lblOrgJed.Text = myforma.CHOSED_NAME
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    Private Sub btnAutoBill_Click(ByVal sender As Object, ByVal e As EventArgs)

        Try


            ' Option numbers passed to ADD_OPTION come back as OptionChosed and select one of the
            ' branches below. Option 10 matches no branch, so choosing it does nothing.
            Dim oform As New frm_BASE_ChoseFORM(True)
            oform.ADD_OPTION(2, "Automatsko kreiranje računa iz prodajnih naloga", 0)
            oform.ADD_OPTION(1, "Uvoz naruđbi iz WEB trgovine", 0)
            oform.ADD_OPTION(3, "Izvoz podataka za GLS - Naljepnice", 0)

            ' The Excel order export is offered only when the configured company OIB equals this
            ' exact value.
            If G_Postavke_DB.COMPANY.OIB = "95549017341" Then
                oform.ADD_OPTION(4, "Izvoz narudžbi u excel", 0)
            End If

            oform.ADD_OPTION(10, "Odustani", 0)


            If oform.ShowDialog = Windows.Forms.DialogResult.OK Then

                If oform.OptionChosed = 4 Then

                    Dim dal As New DAL_DB_FINANCE(G_ConString)

                    ' The export data comes from the database using the current filter m_Filter,
                    ' not from the rows shown in the grid.
                    Dim dt As DataTable = dal.FIN_SELLERORDERS_EXPORT_EXCEL(m_Filter)

                    Try

                        Dim i As Integer = 0

                        ' myWorkbook is a form-level field, so each run replaces the workbook from
                        ' the previous export.
                        myWorkbook = New Workbook

                        Dim ws As Worksheet
                        ws = myWorkbook.Worksheets.Add("ProdajniNalozi")

                        ' Row 0 carries 13 fixed column headers (0 to 12); the loop fills the same
                        ' column positions for each data row.
                        ws.Rows(0).Cells(0).Value = "NARUDZBA"
                        ws.Rows(0).Cells(1).Value = "DATUM"
                        ws.Rows(0).Cells(2).Value = "MJESEC"
                        ws.Rows(0).Cells(3).Value = "RACUN"
                        ws.Rows(0).Cells(4).Value = "PARTNER"
                        ws.Rows(0).Cells(5).Value = "ADRESA"
                        ws.Rows(0).Cells(6).Value = "ZIP"
                        ws.Rows(0).Cells(7).Value = "GRAD"
                        ws.Rows(0).Cells(8).Value = "DRZAVA"
                        ws.Rows(0).Cells(9).Value = "MAIL"
                        ws.Rows(0).Cells(10).Value = "TELEFON"
                        ws.Rows(0).Cells(11).Value = "SIFRA"
                        ws.Rows(0).Cells(12).Value = "KNJIGA"

                        Dim j As Integer = 0
                        Dim SO_DATE As Date

                        ' j advances with i, so data row i goes to sheet row i + 1 under the
                        ' header. With 3 result rows, sheet rows 1, 2 and 3 are filled.
                        For i = 0 To dt.Rows.Count - 1

                            ' The document date is read as a string and converted to Date. It is
                            ' then written twice: as dd.MM.yyyy text, and as just the month
                            ' number, e.g. a date in March gives 3 in MJESEC.
                            SO_DATE = GetStringValue(dt.Rows(i), "SO_DATE_DOCUMENT")

                            ws.Rows(j + 1).Cells(0).Value = GetStringValue(dt.Rows(i), "SO_LABEL")
                            ws.Rows(j + 1).Cells(1).Value = Format(SO_DATE, "dd.MM.yyyy")
                            ws.Rows(j + 1).Cells(2).Value = SO_DATE.Month
                            ws.Rows(j + 1).Cells(3).Value = GetStringValue(dt.Rows(i), "BL_LABEL")
                            ws.Rows(j + 1).Cells(4).Value = GetStringValue(dt.Rows(i), "PARTNER_NAME")
                            ws.Rows(j + 1).Cells(5).Value = GetStringValue(dt.Rows(i), "PARTNER_ADRESA")
                            ws.Rows(j + 1).Cells(6).Value = GetStringValue(dt.Rows(i), "PARTNER_ZIP")
                            ws.Rows(j + 1).Cells(7).Value = GetStringValue(dt.Rows(i), "PARTNER_GRAD")
                            ws.Rows(j + 1).Cells(8).Value = GetStringValue(dt.Rows(i), "PARTNER_DRZAVA")
                            ws.Rows(j + 1).Cells(9).Value = GetStringValue(dt.Rows(i), "PARTNER_MAIL")
                            ws.Rows(j + 1).Cells(10).Value = GetStringValue(dt.Rows(i), "PARTNER_TEL")
                            ws.Rows(j + 1).Cells(11).Value = GetStringValue(dt.Rows(i), "ART_SIFRA")
                            ws.Rows(j + 1).Cells(12).Value = GetStringValue(dt.Rows(i), "ART_NAZIV")
                            j += 1
                        Next

                    Catch ex As Exception
                        ' A failing row stops the loop and shows a message. Execution still
                        ' continues to the save below, so the file holds the rows written before
                        ' the failure.
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                    Dim strPath As String = System.IO.Path.GetTempPath
                    Dim strFotoName As String


                    ' With a date range in the filter, the name becomes ProdajniNalozi_<from
                    ' yyyyMMdd>_<to yyyyMMdd>.xls in the temp folder. Without a start date it is
                    ' ProdajniNalozi.xls, and each such export replaces the last.
                    If m_Filter.DateFrom.Equals(Date.MinValue) = False Then
                        strFotoName = strPath & "ProdajniNalozi_" & m_Filter.DateFrom.ToString("yyyyMMdd_") & m_Filter.DateTo.ToString("yyyyMMdd") & ".xls"
                    Else
                        strFotoName = strPath & "ProdajniNalozi.xls"
                    End If

                    myWorkbook.Save(strFotoName)

                    ' Explorer opens on the temp folder rather than on the file itself, so the
                    ' user picks up the saved workbook from there.
                    Process.Start("explorer.exe", strPath)

                ElseIf oform.OptionChosed = 3 Then
                    'Kreiranje za GLS

                    m_OPTION_CHOSED = 3

                    ' The label file requires a status in the filter; without one the action stops
                    ' before any file is touched.
                    If m_Filter.STATUS_ID = 0 Then
                        MessageBox.Show("Nije odabran status!", "Info")
                        Exit Sub
                    End If

                    ' The count comes from m_dtResult, the same table the background worker
                    ' iterates, so the number confirmed matches the number of lines written.
                    Dim msg As String = "Želite li za " & m_dtResult.Rows.Count.ToString & " naloga kreirati GLS datoteku za ispis naljepnica?"
                    If MessageBox.Show(msg, "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If

                    ' An empty SO_GLS_PATH setting falls back to My Documents. The file name
                    ' Naljepnice_GLS.csv is fixed, so each run overwrites the previous file.
                    If G_Postavke_LOCAL.SO_GLS_PATH = "" Then
                        m_Path = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Naljepnice_GLS.csv"
                    Else
                        m_Path = G_Postavke_LOCAL.SO_GLS_PATH & "\Naljepnice_GLS.csv"
                    End If

                    ' A new worker is created each time and assigned to the bwWork field. Because
                    ' the Handles clauses are bound to that field, the DoWork, ProgressChanged and
                    ' RunWorkerCompleted handlers attach to the new instance.
                    Me.bwWork = New System.ComponentModel.BackgroundWorker
                    Me.bwWork.WorkerSupportsCancellation = True
                    Me.bwWork.WorkerReportsProgress = True

                    ' The worker starts before the progress form is shown, because ShowDialog
                    ' blocks here until RunWorkerCompleted closes the form.
                    Me.bwWork.RunWorkerAsync()

                    _FRM_PROGRESS = New frm_HELP_PROGRES("", "Kreiranje datoteke za uvoz naljepnica u GLS sustav!", 0, Me.m_dtResult.Rows.Count, True)

                    ' A Cancel result from the progress form only requests cancellation; DoWork
                    ' notices it at the end of the current row.
                    If _FRM_PROGRESS.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                        Me.bwWork.CancelAsync()
                    End If


                ElseIf oform.OptionChosed = 1 Then
                    'Uvoz narudžbi iz WEB Shop-a !!!

                    If G_Postavke_LOCAL.EXTERN_MYSQL_WEB_SHOP = "" Then
                        MessageBox.Show("Nedostupna opcija!", "Info")
                        Exit Sub
                    End If

                    ' The import form runs modally and is disposed right away. The list is then
                    ' searched again so newly imported orders appear.
                    Dim frm_OrderImportList As New frm_ADMIN_WEB_SHOP()
                    frm_OrderImportList.ShowDialog()
                    frm_OrderImportList.Dispose()

                    btnFind_Click(Nothing, Nothing)

                ElseIf oform.OptionChosed = 2 Then
                    'Automatski kreiranje računa 

                    If G_Postavke_LOCAL.FIN_AUTO_BILL = False Then
                        ' Automatic billing is available only when the FIN_AUTO_BILL local setting
                        ' is on.
                        MessageBox.Show("Nedostupna opcija!", "Info")
                        Exit Sub
                    End If

                    Dim frm_AutoBill As New frm_FIN_BillAutomatic()
                    frm_AutoBill.ShowDialog()
                    frm_AutoBill.Dispose()

                    ' Re-running the search makes the list reflect orders changed by the billing
                    ' form.
                    btnFind_Click(Nothing, Nothing)
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Runs on a worker thread. m_OPTION_CHOSED, m_dtResult and m_Path must be set before
    ''' RunWorkerAsync, since this handler reads them directly.
    ''' </summary>
    Private Sub bwWork_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwWork.DoWork

        Try

            ' Option 31 is the status update offered after a label file. Each listed order gets
            ' the status configured in SO_STATUS_ID_GLS_AFTER_NALJEPNICE.
            If m_OPTION_CHOSED = 31 Then

                Dim i As Integer
                Dim SO_ID As Integer

                Dim so As FIN_SellerOrder

                For i = 0 To Me.m_dtResult.Rows.Count - 1
                    SO_ID = GetValue(Me.m_dtResult.Rows(i), "SO_ID")
                    so = New FIN_SellerOrder(SO_ID)
                    so.STATUS_ID = G_Postavke_LOCAL.SO_STATUS_ID_GLS_AFTER_NALJEPNICE
                    Try
                        ' A failed update is reported and the loop moves on, so one bad order does
                        ' not stop the others.
                        so.UpdateStatus()
                    Catch ex As Exception
                        Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                    ' The progress value travels in UserState as a running count (i + 1); the
                    ' percentage argument is always 0.
                    bwWork.ReportProgress(0, i + 1)

                    If bwWork.CancellationPending Then
                        e.Cancel = True
                        Exit Sub
                    End If

                Next


            ElseIf m_OPTION_CHOSED = 3 Then


                Dim n As Integer = 0
                Dim writer As System.IO.StreamWriter
                Try
                    ' The file is opened with overwrite rather than append, using Windows code
                    ' page 1250. If opening fails, the run is marked cancelled, so
                    ' RunWorkerCompleted shows no success message and offers no status change.
                    writer = New System.IO.StreamWriter(m_Path, False, System.Text.Encoding.GetEncoding(1250))
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                    e.Cancel = True
                    Exit Sub
                End Try

                Dim separator As String = ";"
                ' The header names 12 semicolon-separated fields, and each data line below is
                ' built in the same field order.
                Dim Line As String = "IznosPouzeća" & separator & "Ime primatelja" & separator & "skraćeno ime" & separator & "Grad" & separator & "Poštanski broj" & separator & "Šifra zemlje" & separator & "Adresa" & separator & "osoba za kontakt" & separator & "broj telefona" & separator & "email adresa" & separator & "referentni broj" & separator & "Usluge"
                writer.WriteLine(Line)


                Dim i As Integer

                For i = 0 To Me.m_dtResult.Rows.Count - 1

                    Line = ""

                    Dim IznosPouzeca As Double
                    Dim ImePrimatelja As String = ""
                    Dim SkraceniNaziv As String = ""
                    Dim Grad As String = ""
                    Dim Postanskibroj As String = ""
                    Dim Sifrazemlje As String = ""
                    Dim Adresa As String = ""
                    Dim OsobaZaKontakt As String = ""
                    Dim Brojtelefona As String = ""
                    Dim Emailadresa As String = ""
                    Dim ReferentniBroj As String = ""
                    Dim Usluge As String = ""

                    Dim SO_COMPANY_ID As Integer = GetValue(Me.m_dtResult.Rows(i), "SO_COMPANY_ID")
                    Dim SO_CONTACT_ID As Guid = GetValue(Me.m_dtResult.Rows(i), "SO_CONTACT_ID")

                    ReferentniBroj = GetValue(Me.m_dtResult.Rows(i), "SO_LABEL")
                    ' The full order total is the cash-on-delivery amount only when SO_NAME is
                    ' exactly "pouzećem"; any other value writes 0.
                    IznosPouzeca = GetValue(Me.m_dtResult.Rows(i), "SO_TOTAL")

                    Dim tmpTag As String = GetValue(Me.m_dtResult.Rows(i), "SO_NAME")

                    If tmpTag <> "pouzećem" Then
                        IznosPouzeca = 0
                    End If

                    Try

                        Line = ""

                        Dim oComp As BASE_Company
                        Dim oContact As BASE_Contact

                        ' A company on the order takes precedence. Its name, address, phone and
                        ' e-mail fill the recipient fields, and a linked contact only supplies the
                        ' contact person's name.
                        If SO_COMPANY_ID > 0 Then
                            oComp = New BASE_Company(SO_COMPANY_ID, "")
                            ImePrimatelja = oComp.CompanyName
                            SkraceniNaziv = ""
                            Grad = oComp.ADDRESS_CITY
                            Postanskibroj = oComp.ADDRES_POSTALCODE
                            Sifrazemlje = oComp.ADDRES_COUNTRY_SIFRA
                            Adresa = oComp.ADDRES_STREET
                            OsobaZaKontakt = ""
                            Brojtelefona = oComp.PHONE
                            Emailadresa = oComp.EMAIL

                            If SO_CONTACT_ID.Equals(Guid.Empty) = False Then

                                oContact = New BASE_Contact(SO_CONTACT_ID)
                                OsobaZaKontakt = oContact.FIRST_NAME & " " & oContact.FamilyName

                            End If

                        ElseIf SO_CONTACT_ID.Equals(Guid.Empty) = False Then

                            oContact = New BASE_Contact(SO_CONTACT_ID)
                            ImePrimatelja = oContact.FIRST_NAME & " " & oContact.FamilyName
                            SkraceniNaziv = ""
                            Grad = oContact.Town
                            Postanskibroj = oContact.ZIP
                            Sifrazemlje = oContact.COUNTRY_SIFRA
                            Adresa = oContact.Street
                            OsobaZaKontakt = oContact.FIRST_NAME & " " & oContact.FamilyName
                            Brojtelefona = oContact.PhoneMobile
                            Emailadresa = oContact.Email

                        End If

                        ' Only recipients whose postal code is in this fixed list get the extra
                        ' service entry; all others leave Usluge empty.
                        If Postanskibroj = "20000" Or Postanskibroj = "20205" Or Postanskibroj = "20207" Or _
                            Postanskibroj = "20210" Or Postanskibroj = "20213" Or Postanskibroj = "20215" Or _
                            Postanskibroj = "20216" Or Postanskibroj = "20217" Or Postanskibroj = "20218" Or _
                             Postanskibroj = "20230" Or Postanskibroj = "20231" Or Postanskibroj = "20232" Or _
                            Postanskibroj = "20233" Or Postanskibroj = "20234" Or Postanskibroj = "20235" Or _
                            Postanskibroj = "20236" Or Postanskibroj = "20240" Or Postanskibroj = "20242" Or _
                            Postanskibroj = "20243" Or Postanskibroj = "20244" Or Postanskibroj = "20245" Or _
                            Postanskibroj = "20246" Or Postanskibroj = "20247" Or Postanskibroj = "20248" Or _
                            Postanskibroj = "20250" Or Postanskibroj = "20260" Or Postanskibroj = "20263" Or _
                            Postanskibroj = "20264" Or Postanskibroj = "20267" Or Postanskibroj = "20269" Or _
                            Postanskibroj = "20270" Or Postanskibroj = "20271" Or Postanskibroj = "20272" Or _
                            Postanskibroj = "20273" Or Postanskibroj = "20274" Or Postanskibroj = "20275" Then

                            Usluge = "DPV(100.00#knjige)"

                        Else
                            Usluge = ""
                        End If

                        ' Fields are joined with no quoting, so a semicolon inside a name or
                        ' address would shift the later columns of that line.
                        Line = DoubleToStringDot(IznosPouzeca) & separator & ImePrimatelja & separator & SkraceniNaziv & separator & Grad & separator & Postanskibroj & separator & Sifrazemlje & separator & Adresa & separator & OsobaZaKontakt & separator & Brojtelefona & separator & Emailadresa & separator & ReferentniBroj & separator & Usluge

                        Line.Trim()

                        writer.WriteLine(Line)

                    Catch ex As Exception
                        ' A row that throws is reported and skipped without writing a line. n
                        ' still advances, so progress counts every row processed.
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                    n += 1

                    bwWork.ReportProgress(0, n)

                    ' On cancellation the lines written so far are flushed and the file closed, so
                    ' a partial file stays on disk.
                    If bwWork.CancellationPending Then
                        writer.Flush()
                        writer.Close()
                        e.Cancel = True
                        Exit Sub
                    End If

                Next

                writer.Flush()
                writer.Close()

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs on the UI thread. The disposal checks guard against progress reports that arrive after
    ''' the progress form has been closed.
    ''' </summary>
    Private Sub bwWork_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwWork.ProgressChanged

        Try

            If Not _FRM_PROGRESS Is Nothing Then
                If _FRM_PROGRESS.IsDisposed = False Then
                    _FRM_PROGRESS.SetProgres(e.UserState, 0)
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub bwWork_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwWork.RunWorkerCompleted

        Try

            ' Closing the progress form here is what returns control from the blocking ShowDialog
            ' in the code that started the worker.
            If _FRM_PROGRESS.IsDisposed = False Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()

                ' The message and the status step follow only a label file run that was not
                ' cancelled. StartProces opens My Documents only when the default location was
                ' used.
                If m_OPTION_CHOSED = 3 And Not e.Cancelled Then
                    If G_Postavke_LOCAL.SO_GLS_PATH = "" Then
                        StartProces(My.Computer.FileSystem.SpecialDirectories.MyDocuments)
                    End If
                    MessageBox.Show("Datoteka kreirana!" & vbCrLf & m_Path, "Info")

                    ' Calling this from the completion handler starts a second worker run with
                    ' option 31. It begins only after the file worker has finished.
                    ChangeGLS_Status_AfterNaljepnice()

                ElseIf m_OPTION_CHOSED = 31 Then
                    ' After the status update the list is searched again so the new statuses show.
                    btnFind_Click(Nothing, Nothing)

                End If

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub ChangeGLS_Status_AfterNaljepnice()

        Try

            ' A status setting of 0 means no follow-up status is configured, so the step is
            ' skipped silently.
            If G_Postavke_LOCAL.SO_STATUS_ID_GLS_AFTER_NALJEPNICE = 0 Then
                Exit Sub
            End If

            ' The prompt names the target status through GetSO_StatusByID so the user sees which
            ' status the listed orders will get.
            Dim msg As String = "Želite li " & m_dtResult.Rows.Count.ToString & " naloga prebaciti u status '" & GetSO_StatusByID(G_Postavke_LOCAL.SO_STATUS_ID_GLS_AFTER_NALJEPNICE) & "'?"
            If MessageBox.Show(msg, "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' Setting 31 before starting the worker sends DoWork into the status-update branch and
            ' makes completion refresh the list.
            m_OPTION_CHOSED = 31

            Me.bwWork = New System.ComponentModel.BackgroundWorker
            Me.bwWork.WorkerSupportsCancellation = True
            Me.bwWork.WorkerReportsProgress = True

            Me.bwWork.RunWorkerAsync()

            _FRM_PROGRESS = New frm_HELP_PROGRES("", "Kreiranje datoteke za uvoz naljepnica u GLS sustav!", 0, Me.m_dtResult.Rows.Count, True)

            If _FRM_PROGRESS.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Me.bwWork.CancelAsync()
            End If

        Catch ex As Exception

        End Try


    End Sub

    Private Sub cbKontakt_CheckedChanged(sender As Object, e As EventArgs) Handles cbKontakt.CheckedChanged

        ' Same pattern as the other filters: the panel follows the checkbox, and a tick after load
        ' opens the contact list.
        panKontakt.Visible = cbKontakt.Checked
        If cbKontakt.Checked = True And m_FORM_LOADED = True Then
            btnListContacts_Click(Nothing, Nothing)
        End If

    End Sub


End Class
