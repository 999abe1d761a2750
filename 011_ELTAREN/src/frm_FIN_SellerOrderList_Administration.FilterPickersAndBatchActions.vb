' Handles the seller-order list form's filter pickers, row choosing, spreadsheet exports and a
' menu of batch actions. Checking a filter box shows its panel and, once the form has loaded,
' opens the matching picker dialog, whose choice is written into m_Filter and the filter's label.
' The batch menu either builds an Excel workbook, opens another modal form and then refreshes the
' list through btnFind_Click, or starts the GLS label export. That export runs on bwWork:
' m_OPTION_CHOSED is set to 3, DoWork writes a CSV from m_dtResult while _FRM_PROGRESS shows
' progress, and RunWorkerCompleted then offers ChangeGLS_Status_AfterNaljepnice. That method
' reruns the worker with m_OPTION_CHOSED 31 to update the order statuses, and the list is
' refreshed afterwards.
Imports Infragistics.Documents.Excel
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Partial Public Class frm_FIN_SellerOrderList_Administration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the company detail only when a company filter is set; an ID of zero or less means no
    ''' company is chosen, so the click does nothing.
    ''' </summary>
    Private Sub lblCompany_Click(sender As System.Object, e As System.EventArgs) Handles lblCompany.Click
        Try
            If m_Filter.CompanyID > 0 Then
                ShowCompanyDetail(m_Filter.CompanyID)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as the company label: the user detail opens only for a positive KorisnikID in
    ''' the filter.
    ''' </summary>
    Private Sub lblUserAssign_Click(sender As System.Object, e As System.EventArgs) Handles lblUserAssign.Click
        Try
            If m_Filter.KorisnikID > 0 Then
                ShowUserDetail(m_Filter.KorisnikID)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the user filter panel. The m_FORM_LOADED check keeps the picker from popping
    ''' up when the checkbox is set during form loading; after load, checking the box opens the user
    ''' list at once.
    ''' </summary>
    Private Sub cbUser_CheckedChanged(sender As Object, e As System.EventArgs) Handles cbUser.CheckedChanged
        panUser.Visible = cbUser.Checked
        If cbUser.Checked And m_FORM_LOADED Then btnListUsers_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Exports the visible grid to an .xls file the user picks, with the current filter description
    ''' as a title row above the data.
    ''' </summary>
    Private Sub btnExportExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExportExcel.Click
        Try
            ' Users without export permission get no dialog and no message; the click simply
            ' returns.
            If Not G_Korisnik_Logged.CanExportToExcell Then Return
            Dim SFD As New SaveFileDialog
            Dim nameFile As String
            ' Konfiguracija dijaloga za spremnaje
            With SFD
                '------------------------------------
                ' Postavke dijaloga 
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
                '------------------------------------
            End With
            ' prikazivanje dijaloga i cuvanje rezultata
            If SFD.ShowDialog = DialogResult.OK Then
                nameFile = SFD.FileName
            Else
                Exit Sub
            End If
            ' A fresh workbook with one sheet is built on each export, so nothing from an earlier
            ' export carries over.
            Dim xlsWorkbook = New Workbook()
            Dim sheet As Worksheet = xlsWorkbook.Worksheets.Add("Prodajni_nalozi")

            ' Row 0, cell 0 holds the filter text m_FilterIspis as a large dark-blue title.
            sheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            sheet.Rows(0).Cells(0).CellFormat.Font.Height = 300
            sheet.Rows(0).Cells(0).Value = m_FilterIspis

            ' Export starts at row 1, column 0, so the grid's header and rows land directly under
            ' the title row instead of overwriting it.
            Me.UltraGridExcelExporter1.Export(grdItems, sheet, 1, 0)
            xlsWorkbook.Save(nameFile)
            Cursor.Current = Cursors.Default
            ' On Yes the saved file is started as a process with its quoted path plus " /e" as
            ' arguments, so it opens in whatever program is associated with .xls files.
            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & nameFile & vbCrLf & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim proc As New Process()
                proc.StartInfo.Arguments = Chr(34) + nameFile + Chr(34) + " /e"
                proc.StartInfo.FileName = nameFile
                proc.Start()
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub

    Private Sub lblTitle_Click(sender As System.Object, e As System.EventArgs) Handles lblTitle.Click

    End Sub


    ''' <summary>
    ''' Confirms the choice when the form is used as a picker: the active row gives CHOSED_ID and
    ''' CHOSED_NAME from SO_ID and SO_LABEL, and all selected rows go to CHOSED_ROWS for callers
    ''' that accept several orders.
    ''' </summary>
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Try
            ' With no active row nothing is set and DialogResult stays unset, so the dialog
            ' remains open.
            If grdItems.ActiveRow Is Nothing Then Return

            CHOSED_ID = mod_Global.GetValue(grdItems.ActiveRow, "SO_ID")
            CHOSED_NAME = mod_Global.GetValue(grdItems.ActiveRow, "SO_LABEL")


            CHOSED_ROWS = grdItems.Selected.Rows
            ' Setting DialogResult closes the modal form and returns OK to the caller, which then
            ' reads the CHOSED_ fields.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Enter in the grid confirms the choice when the form was opened in select mode
    ''' (bIsSelectActive); otherwise it opens the detail of the active order.
    ''' </summary>
    Private Sub grdItems_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles grdItems.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            If bIsSelectActive Then
                btnOK_Click(Nothing, Nothing)
            Else
                btnDetail_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter in the search box runs the same search as the Find button.
    ''' </summary>
    Private Sub txtSearch_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            btnFind_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the user filter: the status panel follows the checkbox, and after load
    ''' checking it opens the status picker.
    ''' </summary>
    Private Sub cbStatus_CheckedChanged(sender As Object, e As System.EventArgs) Handles cbStatus.CheckedChanged
        panStatus.Visible = cbStatus.Checked
        If cbStatus.Checked And m_FORM_LOADED Then btnStatusLista_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Opens the seller-order status list as a picker and copies the chosen SOS_ID and SOS_NAZIV
    ''' into the filter and its label.
    ''' </summary>
    Private Sub btnStatusLista_Click(sender As System.Object, e As System.EventArgs) Handles btnStatusLista.Click
        Try
            Dim FRM = New frm_FIN_SellerOrderStatusLista(True, False)
            If FRM.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' An OK with no active row leaves the previous status filter unchanged.
                If FRM.grdItems.ActiveRow Is Nothing Then Return
                m_Filter.STATUS_ID = mod_Global.GetValue(FRM.grdItems.ActiveRow, "SOS_ID")
                m_Filter.STATUS = mod_Global.GetValue(FRM.grdItems.ActiveRow, "SOS_NAZIV")
                lblStatus.Text = m_Filter.STATUS
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub UltraLabel1_Click(sender As System.Object, e As System.EventArgs) Handles lblOrgJed.Click

    End Sub

    ''' <summary>
    ''' Same pattern for the organisational-unit filter panel and its picker.
    ''' </summary>
    Private Sub cbOrgJed_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbOrgJed.CheckedChanged
        panOrgJed.Visible = cbOrgJed.Checked
        If cbOrgJed.Checked And m_FORM_LOADED Then btnListOrgJed_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The organisational-unit picker exposes its choice through CHOSED_ID and CHOSED_NAME, which
    ''' are copied into the filter and shown on the label.
    ''' </summary>
    Private Sub btnListOrgJed_Click(sender As System.Object, e As System.EventArgs) Handles btnListOrgJed.Click
        Try
            Dim frm As New frm_BASE_OrganisationUnitLista(True)

            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_Filter.ORG_UNIT_ID = frm.CHOSED_ID
                m_Filter.ORG_UNIT_NAME = frm.CHOSED_NAME
                lblOrgJed.Text = frm.CHOSED_NAME
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Handles the Akcije button: shows a chooser of batch actions and runs the chosen one. Option
    ''' numbers, not the order they are added in, decide the branch below.
    ''' </summary>
    Private Sub btnAutoBill_Click(sender As System.Object, e As System.EventArgs) Handles btnAkcije.Click
        Try
            Dim FRM = New frm_BASE_ChoseFORM(True)
            FRM.ADD_OPTION(2, "Automatsko kreiranje računa iz prodajnih naloga", 0)
            FRM.ADD_OPTION(1, "Uvoz naruđbi iz WEB trgovine", 0)
            FRM.ADD_OPTION(3, "Izvoz podataka za GLS - Naljepnice", 0)
            ' The Excel order export (option 4) is offered only when the database's company OIB
            ' matches this one value.
            If G_Postavke_DB.COMPANY.OIB = "95549017341" Then
                FRM.ADD_OPTION(4, "Izvoz narudžbi u excel", 0)
            End If

            ' Option 10 matches none of the branches below, so choosing it, or closing the
            ' chooser, does nothing.
            FRM.ADD_OPTION(10, "Odustani", 0)
            If FRM.ShowDialog = Windows.Forms.DialogResult.OK Then
                If FRM.OptionChosed = 4 Then
                    Dim DAL As New DAL_DB_FINANCE(G_ConString)
                    ' Option 4 loads its own export table from the database using the current
                    ' m_Filter instead of the rows already shown in the grid.
                    Dim dt As DataTable = DAL.FIN_SELLERORDERS_EXPORT_EXCEL(m_Filter)

                    Dim FILE_NAME As String
                    Try
                        Dim x As Integer = 0


                        ' Row 0 gets fourteen fixed column headers; each data row below fills the
                        ' same fourteen cells in the same order.
                        myWorkbook = New Workbook()
                        Dim sheet As Worksheet = myWorkbook.Worksheets.Add("ProdajniNalozi")
                        sheet.Rows(0).Cells(0).Value = "NARUDZBA"
                        sheet.Rows(0).Cells(1).Value = "DATUM"
                        sheet.Rows(0).Cells(2).Value = "MJESEC"
                        sheet.Rows(0).Cells(3).Value = "RACUN"
                        sheet.Rows(0).Cells(4).Value = "PARTNER"
                        sheet.Rows(0).Cells(5).Value = "ADRESA"
                        sheet.Rows(0).Cells(6).Value = "ZIP"
                        sheet.Rows(0).Cells(7).Value = "GRAD"
                        sheet.Rows(0).Cells(8).Value = "DRZAVA"
                        sheet.Rows(0).Cells(9).Value = "MAIL"
                        sheet.Rows(0).Cells(10).Value = "TELEFON"
                        sheet.Rows(0).Cells(11).Value = "SIFRA"
                        sheet.Rows(0).Cells(12).Value = "KNJIGA"
                        sheet.Rows(0).Cells(13).Value = "KOLICINA"

                        ' row counts written data rows; data goes to row + 1 so the header in row
                        ' 0 is kept. With three table rows, data fills sheet rows 1, 2 and 3.
                        Dim row As Integer = 0

                        Dim DatumRacuna As DateTime

                        For i As Integer = 0 To dt.Rows.Count - 1

                            ' SO_DATE_DOCUMENT is read as text and converted with CDate, so an
                            ' empty or unparsable date throws and ends the export through the
                            ' catch below.
                            DatumRacuna = CDate(GetStringValue(dt.Rows(i), "SO_DATE_DOCUMENT"))

                            sheet.Rows(row + 1).Cells(0).Value = GetStringValue(dt.Rows(i), "SO_LABEL")
                            sheet.Rows(row + 1).Cells(1).Value = Format(DatumRacuna, "dd.MM.yyyy")
                            ' MJESEC holds only the month number of the document date, for example
                            ' 3 for a date in March.
                            sheet.Rows(row + 1).Cells(2).Value = DatumRacuna.Month
                            sheet.Rows(row + 1).Cells(3).Value = GetStringValue(dt.Rows(i), "BL_LABEL")
                            sheet.Rows(row + 1).Cells(4).Value = GetStringValue(dt.Rows(i), "PARTNER_NAME")
                            sheet.Rows(row + 1).Cells(5).Value = GetStringValue(dt.Rows(i), "PARTNER_ADRESA")
                            sheet.Rows(row + 1).Cells(6).Value = GetStringValue(dt.Rows(i), "PARTNER_ZIP")
                            sheet.Rows(row + 1).Cells(7).Value = GetStringValue(dt.Rows(i), "PARTNER_GRAD")
                            sheet.Rows(row + 1).Cells(8).Value = GetStringValue(dt.Rows(i), "PARTNER_DRZAVA")
                            sheet.Rows(row + 1).Cells(9).Value = GetStringValue(dt.Rows(i), "PARTNER_MAIL")
                            sheet.Rows(row + 1).Cells(10).Value = GetStringValue(dt.Rows(i), "PARTNER_TEL")
                            sheet.Rows(row + 1).Cells(11).Value = GetStringValue(dt.Rows(i), "ART_SIFRA")
                            sheet.Rows(row + 1).Cells(12).Value = GetStringValue(dt.Rows(i), "ART_NAZIV")
                            sheet.Rows(row + 1).Cells(13).Value = GetStringValue(dt.Rows(i), "SOA_COUNT")

                            row = row + 1

                        Next
                    Catch ex As Exception
                        ' On any failure while building the sheet the error is shown and nothing
                        ' is saved.
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                        Return
                    End Try

                    Dim Path As String = System.IO.Path.GetTempPath
                    ' With a date filter the file name carries the range as
                    ' ProdajniNalozi_yyyyMMdd_yyyyMMdd.xls; without one it is plain
                    ' ProdajniNalozi.xls. Either way it goes to the temp folder and replaces an
                    ' earlier file of the same name.
                    If Not m_Filter.DateFrom.Equals(Date.MinValue) Then
                        FILE_NAME = Path & "ProdajniNalozi_" & m_Filter.DateFrom.ToString("yyyyMMdd_") & m_Filter.DateTo.ToString("yyyyMMdd") & ".xls"
                    Else
                        FILE_NAME = Path & "ProdajniNalozi.xls"
                    End If
                    myWorkbook.Save(FILE_NAME)
                    ' Opens the temp folder in Explorer so the user can find the saved file.
                    System.Diagnostics.Process.Start("explorer.exe", Path)
                ElseIf FRM.OptionChosed = 3 Then
                    'GLS IZVOZ
                    m_OPTION_CHOSED = 3
                    ' Option 3, the GLS label export, requires a status filter; it writes every
                    ' row currently in m_dtResult, and the prompt below shows that count.
                    If m_Filter.STATUS_ID = 0 Then
                        MessageBox.Show("Nije odabran status!", "Info")
                        Return
                    End If
                    If MessageBox.Show("Želite li za " & m_dtResult.Rows.Count.ToString & " naloga kreirati GLS datoteku za ispis naljepnica?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Return
                    ' Without a configured GLS folder the CSV goes to My Documents; in both cases
                    ' the file name is Naljepnice_GLS.csv.
                    If G_Postavke_LOCAL.SO_GLS_PATH = "" Then
                        m_Path = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Naljepnice_GLS.csv"
                    Else
                        m_Path = G_Postavke_LOCAL.SO_GLS_PATH & "\Naljepnice_GLS.csv"
                    End If
                    ' Assigning a new worker to bwWork attaches the Handles-bound DoWork,
                    ' ProgressChanged and RunWorkerCompleted handlers to it, since Handles works
                    ' through this WithEvents field.
                    bwWork = New System.ComponentModel.BackgroundWorker
                    bwWork.WorkerSupportsCancellation = True
                    bwWork.WorkerReportsProgress = True
                    ' The worker starts before the progress form exists; ProgressChanged therefore
                    ' checks _FRM_PROGRESS for Nothing before using it.
                    bwWork.RunWorkerAsync()

                    ' The progress form's range runs from 0 to the row count, matching the running
                    ' count that DoWork reports after each row.
                    _FRM_PROGRESS = New frm_HELP_PROGRES("", "Kreiranje datoteke za uvoz naljepnica u GLS sustav!", 0, m_dtResult.Rows.Count, True)

                    ' ShowDialog blocks until the form is closed; a Cancel result asks the worker
                    ' to stop, and DoWork checks for this after each row.
                    If _FRM_PROGRESS.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                        bwWork.CancelAsync()
                    End If
                    ' The rest of the GLS flow continues in bwWork_RunWorkerCompleted.
                    Exit Sub
                ElseIf FRM.OptionChosed = 1 Then
                    ' Web-shop import (option 1) is offered only when a MySQL web-shop connection
                    ' is configured; afterwards the list is searched again so imported orders show
                    ' up.
                    If G_Postavke_LOCAL.EXTERN_MYSQL_WEB_SHOP = "" Then
                        MessageBox.Show("Nedostupna opcija!", "Info")
                        Exit Sub
                    End If
                    Dim FRM_WEB = New frm_ADMIN_WEB_SHOP
                    FRM_WEB.ShowDialog()
                    FRM_WEB.Dispose()
                    btnFind_Click(Nothing, Nothing)
                ElseIf FRM.OptionChosed = 2 Then
                    ' Automatic billing (option 2) requires the FIN_AUTO_BILL setting; the list is
                    ' refreshed after the billing form closes, as it is for option 1.
                    If Not G_Postavke_LOCAL.FIN_AUTO_BILL Then
                        MessageBox.Show("Nedostupna opcija!", "Info")
                        Exit Sub
                    End If
                    Dim FRM_AUTI = New frm_FIN_BillAutomatic
                    FRM_AUTI.ShowDialog()
                    FRM_AUTI.Dispose()
                    btnFind_Click(Nothing, Nothing)
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the background thread, and m_OPTION_CHOSED picks the job: 31 updates order statuses,
    ''' 3 writes the GLS CSV.
    ''' </summary>
    Private Sub bwWork_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwWork.DoWork
        Try
            ' Status update: each order in m_dtResult is loaded by SO_ID and saved with the
            ' configured after-labels status.
            If m_OPTION_CHOSED = 31 Then
                Dim SO As FIN_SellerOrder
                Dim SO_ID As Integer
                For i As Integer = 0 To m_dtResult.Rows.Count - 1
                    ' Cancellation is checked before each order, so orders already updated keep
                    ' their new status.
                    If bwWork.CancellationPending Then Exit Sub
                    SO_ID = GetValue(m_dtResult.Rows(i), "SO_ID")
                    SO = New FIN_SellerOrder(SO_ID)
                    SO.STATUS_ID = G_Postavke_LOCAL.SO_STATUS_ID_GLS_AFTER_NALJEPNICE
                    ' A failure on one order is shown and the loop moves on to the next, so one
                    ' bad order does not stop the batch. This job reports no progress.
                    Try
                        SO.UpdateStatus()
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
                Exit Sub
            ElseIf m_OPTION_CHOSED = 3 Then
                Dim br As Integer = 0
                Dim sw As System.IO.StreamWriter
                Try
                    ' The file is overwritten, not appended to, and written in Windows code page
                    ' 1250. If it cannot be opened the job ends as cancelled, so the completion
                    ' handler skips the success message.
                    sw = New System.IO.StreamWriter(m_Path, False, System.Text.Encoding.GetEncoding(1250))
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                    e.Cancel = True
                    Exit Sub
                End Try
                Dim s As String
                ' Chr(59) is a semicolon, the field separator; the header line lists the twelve
                ' columns that each data line fills in the same order.
                Dim SEP As String = Chr(59)
                s = "IznosPouzeća" & SEP & "Ime primatelja" & SEP & "skraćeno ime" & SEP & "Grad" & SEP & "Poštanski broj" & SEP & "Šifra zemlje" & SEP & "Adresa" & SEP & "osoba za kontakt" & SEP & "broj telefona" & SEP & "email adresa" & SEP & "referentni broj" & SEP & "Usluge"
                sw.WriteLine(s)

                For i As Integer = 0 To m_dtResult.Rows.Count - 1
                    s = ""
                    Dim IMEPRIMATELJA As String = ""
                    Dim SKRACENOIME As String = ""
                    Dim GRAD As String = ""
                    Dim POSTANSKI_BROJ As String = ""
                    Dim DRZAVA As String = ""
                    Dim ADRESA As String = ""
                    Dim OSOBA_ZA_KONTAKT As String = ""
                    Dim BR_TELEFONA As String = ""
                    Dim EmailAdress As String = ""
                    Dim ReferentniBroj As String = ""
                    Dim COMPANY_ID As Integer
                    Dim CONTACT_ID As Guid
                    Dim PouzeceIznos As Double
                    Dim partnerNAME As String
                    Dim Usluge As String

                    ' Each row contributes the company, contact, order label (used as the
                    ' reference number), order total and order name.
                    COMPANY_ID = GetValue(m_dtResult.Rows(i), "SO_COMPANY_ID")
                    CONTACT_ID = GetValue(m_dtResult.Rows(i), "SO_CONTACT_ID")
                    ReferentniBroj = GetValue(m_dtResult.Rows(i), "SO_LABEL")
                    PouzeceIznos = GetValue(m_dtResult.Rows(i), "SO_TOTAL")
                    partnerNAME = GetStringValue(m_dtResult.Rows(i), "SO_NAME")
                    ' The total is kept as the cash-on-delivery amount only when the order name
                    ' contains "pouzećem" in any letter case; any other order gets 0.
                    If Not partnerNAME.ToLower().Contains("pouzećem") Then PouzeceIznos = 0


                    Try
                        s = ""
                        ' A positive company ID sends the parcel to the company's address, and a
                        ' set contact only supplies the contact person. Without a company the
                        ' contact is both recipient and contact person. With neither, the address
                        ' fields stay empty but a line with the amount and reference is still
                        ' written.
                        If COMPANY_ID > 0 Then
                            'TVRTKA
                            Dim COMP As New BASE_Company(COMPANY_ID, "")
                            IMEPRIMATELJA = COMP.CompanyName
                            SKRACENOIME = ""
                            GRAD = COMP.ADDRESS_CITY
                            POSTANSKI_BROJ = COMP.ADDRES_POSTALCODE
                            DRZAVA = COMP.ADDRES_COUNTRY_SIFRA
                            ADRESA = COMP.ADDRES_STREET
                            OSOBA_ZA_KONTAKT = ""
                            BR_TELEFONA = COMP.PHONE
                            EmailAdress = COMP.EMAIL

                            If Not CONTACT_ID.Equals(Guid.Empty) Then
                                Dim BC As New BASE_Contact(CONTACT_ID)
                                OSOBA_ZA_KONTAKT = BC.FIRST_NAME & " " & BC.FamilyName
                            End If
                        Else
                            If Not CONTACT_ID.Equals(Guid.Empty) Then
                                Dim CONT As New BASE_Contact(CONTACT_ID)
                                IMEPRIMATELJA = CONT.FIRST_NAME & " " & CONT.FamilyName
                                SKRACENOIME = ""
                                GRAD = CONT.Town
                                POSTANSKI_BROJ = CONT.ZIP
                                DRZAVA = CONT.COUNTRY_SIFRA
                                ADRESA = CONT.Street
                                OSOBA_ZA_KONTAKT = CONT.FIRST_NAME & " " & CONT.FamilyName
                                BR_TELEFONA = CONT.PhoneMobile
                                EmailAdress = CONT.Email
                            End If
                        End If
                        ' Only postal codes in this fixed list get the service code in the last
                        ' column; all others leave it empty.
                        If POSTANSKI_BROJ = "20000" Or POSTANSKI_BROJ = "20205" Or POSTANSKI_BROJ = "20207" Or POSTANSKI_BROJ = "20210" Or POSTANSKI_BROJ = "20213" Or POSTANSKI_BROJ = "20215" Or
                            POSTANSKI_BROJ = "20216" Or POSTANSKI_BROJ = "20217" Or POSTANSKI_BROJ = "20218" Or POSTANSKI_BROJ = "20230" Or POSTANSKI_BROJ = "20231" Or POSTANSKI_BROJ = "20232" Or POSTANSKI_BROJ = "20233" Or POSTANSKI_BROJ = "20234" Or POSTANSKI_BROJ = "20235" Or POSTANSKI_BROJ = "20236" Or POSTANSKI_BROJ = "20240" Or POSTANSKI_BROJ = "20242" Or POSTANSKI_BROJ = "20243" Or POSTANSKI_BROJ = "20244" Or POSTANSKI_BROJ = "20245" Or POSTANSKI_BROJ = "20246" Or POSTANSKI_BROJ = "20247" Or POSTANSKI_BROJ = "20248" Or POSTANSKI_BROJ = "20250" Or POSTANSKI_BROJ = "20260" Or POSTANSKI_BROJ = "20263" Or POSTANSKI_BROJ = "20264" Or POSTANSKI_BROJ = "20267" Or POSTANSKI_BROJ = "20269" Or POSTANSKI_BROJ = "20270" Or POSTANSKI_BROJ = "20271" Or POSTANSKI_BROJ = "20272" Or POSTANSKI_BROJ = "20273" Or POSTANSKI_BROJ = "20274" Or POSTANSKI_BROJ = "20275" Then
                            Usluge = "DPV(100.00#knjige)"
                        Else
                            Usluge = ""
                        End If

                        ' Fields are joined as they are, so a semicolon inside a name or address
                        ' would shift the columns that follow on that line.
                        s = DoubleToStringDot(PouzeceIznos) & SEP & IMEPRIMATELJA & SEP & SKRACENOIME & SEP & GRAD & SEP & POSTANSKI_BROJ & SEP & DRZAVA & SEP & ADRESA & SEP & OSOBA_ZA_KONTAKT & SEP & BR_TELEFONA & SEP & EmailAdress & SEP & ReferentniBroj & SEP & Usluge
                        s.Trim()
                        sw.WriteLine(s)
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                    ' br counts rows handled, including rows whose line failed, and is passed as
                    ' UserState so the progress form shows it as the current value.
                    br = br + 1
                    bwWork.ReportProgress(0, br)

                    ' On cancel the writer is closed so the lines written so far stay in the file,
                    ' and e.Cancel marks the run as cancelled for RunWorkerCompleted.
                    If bwWork.CancellationPending Then
                        sw.Close()
                        e.Cancel = True
                        Exit Sub
                    End If
                Next
                ' Flush and Close run only after every row has been written without a cancel.
                sw.Flush()
                sw.Close()
            End If
        Catch ex As Exception
            ' Any other failure ends the run as cancelled, which in the GLS branch suppresses the
            ' success message and the status-change offer.
            e.Cancel = True
        End Try

    End Sub
    ''' <summary>
    ''' Runs on the UI thread; it updates the progress form only while it exists and is not
    ''' disposed, because the worker may report before the form is created or after it has closed.
    ''' </summary>
    Private Sub bwWork_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bwWork.ProgressChanged
        Try
            If _FRM_PROGRESS IsNot Nothing Then
                If Not _FRM_PROGRESS.IsDisposed Then
                    _FRM_PROGRESS.SetProgres(CInt(e.UserState), 0)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Closing the progress form ends its modal ShowDialog; the follow-up steps then depend on
    ''' which job just finished.
    ''' </summary>
    Private Sub bwWork_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwWork.RunWorkerCompleted
        Try
            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()

                If m_OPTION_CHOSED = 3 Then
                    ' A cancelled or failed GLS run stops here with no message and no status
                    ' change.
                    If e.Cancelled Then Exit Sub
                    ' When the default My Documents location was used, that folder is opened so
                    ' the file can be found.
                    If G_Postavke_LOCAL.SO_GLS_PATH = "" Then
                        StartProces(My.Computer.FileSystem.SpecialDirectories.MyDocuments)
                    End If
                    MessageBox.Show("Datoteka kreirana!" & vbCrLf & m_Path, "Info")
                    ' After a successful label file the user is offered the status change, which
                    ' starts the second worker run.
                    ChangeGLS_Status_AfterNaljepnice()
                ElseIf m_OPTION_CHOSED = 31 Then
                    ' After the status update run the list is searched again so the new statuses
                    ' are shown.
                    btnFind_Click(Nothing, Nothing)
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Offers to move every order in m_dtResult to the configured after-labels status and, on Yes,
    ''' runs that update on a new bwWork while a progress form is shown.
    ''' </summary>
    Private Sub ChangeGLS_Status_AfterNaljepnice()

        Try
            ' A configured status ID of 0 means no after-labels status is set, so the step is
            ' skipped without asking.
            If G_Postavke_LOCAL.SO_STATUS_ID_GLS_AFTER_NALJEPNICE = 0 Then Exit Sub

            If MessageBox.Show("Želite li " & m_dtResult.Rows.Count.ToString & " naloga prebaciti u status '" & mod_Functions.GetSO_StatusByID(G_Postavke_LOCAL.SO_STATUS_ID_GLS_AFTER_NALJEPNICE) & "'?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub


            ' The option must be set before the worker starts, because both DoWork and
            ' RunWorkerCompleted branch on it.
            m_OPTION_CHOSED = 31
            bwWork = New System.ComponentModel.BackgroundWorker
            bwWork.WorkerSupportsCancellation = True
            bwWork.WorkerReportsProgress = True
            bwWork.RunWorkerAsync()

            _FRM_PROGRESS = New frm_HELP_PROGRES("", "Kreiranje datoteke za uvoz naljepnica u GLS sustav!", 0, m_dtResult.Rows.Count, True)

            ' As in the GLS export, a Cancel from the progress form asks the worker to stop before
            ' the next order.
            If _FRM_PROGRESS.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                bwWork.CancelAsync()
            End If
            Exit Sub

        Catch ex As Exception

        End Try
    End Sub
End Class
