' Part of the inventory-list form: it prints the list, fills the item table m_ds_Stavke from other
' sources, and merges counted quantities into it. LoadLista stores its inputs in fields and starts
' a worker behind a modal progress dialog. The worker appends rows, sends each row index to the
' dialog, and on completion the dialog is closed and the grid is rebound to m_dv. btnImport_Click
' sets the _ADD_STANJE and _RAZLIKA flags before it starts any import worker, and SetArtCount
' reads those flags to decide whether a count is added, set, or rebuilt from the difference.
Imports System.ComponentModel
Imports DRATATO
Imports DRATATO.Mod_Main
Partial Public Class frm_RM_INVENTURA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Printing only happens when m_mode is 2; in any other mode both choices close without a
    ''' report. Option 3 in the chooser cancels.
    ''' </summary>
    Private Sub btnPrintShort_Click(sender As Object, e As EventArgs) Handles btnPrintShort.Click
        Try
            Dim frm As New frm_BASE_ChoseFORM(True)
            frm.ADD_OPTION(1, "Ispis cijele liste", 0)
            frm.ADD_OPTION(2, "Ispis stavki s količinom većom od 0", 0)
            frm.ADD_OPTION(3, "Odustani", 0)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frm.OptionChosed = 3 Then Exit Sub
                If m_mode = 2 Then
                    Dim nfrm As New frm_Report
                    Dim bPrintLast As Boolean
                    Dim bGROUPBY As Boolean

                    ' The "quantity greater than 0" choice sets bPrintLast; the whole-list choice
                    ' leaves it False.
                    If frm.OptionChosed = 2 Or frm.OptionChosed = 4 Then
                        bPrintLast = True
                    Else
                        bPrintLast = False
                    End If
                    If MessageBox.Show("Želite li grupirati podatke po grupi artikala?", "Upit", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                        bGROUPBY = True
                    Else
                        bGROUPBY = False
                    End If
                    ' The report viewer is shown only when the report call returns True, and the
                    ' report form is disposed in either case.
                    If nfrm.RM_IspisIventura_SHORT(nfrm.rptViewer.LocalReport, m_DODUMENT, bPrintLast, bGROUPBY) Then
                        nfrm.ShowDialog()
                    End If
                    nfrm.Dispose()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Input table kept for bwWORK_DoWork, because the worker takes no argument.
    ''' </summary>
    Private _dtImput As DataTable
    ''' <summary>
    ''' When True, input rows whose STANJE is 0 are skipped.
    ''' </summary>
    Private _STATE_ZERO_NO_LOAD As Boolean
    ''' <summary>
    ''' When True, a positive STANJE is also copied to the counted quantity instead of leaving it at
    ''' 0.
    ''' </summary>
    Private _SET_ZATECENO_AS_STVARNO_STANJE As Boolean
    ''' <summary>
    ''' The worker starts once the modal progress dialog is shown (ShowDialog blocks until the dialog is
    ''' closed). Cancel only requests a stop. The completion handler closes the dialog; under Mono a
    ''' worker's progress and completion come to the program's first window thread, also when this
    ''' card runs on a module's thread of the launcher, so both are handed on to the dialog's thread.
    ''' </summary>
    Public Sub LoadLista(dtImput As DataTable, _filter As BASE_FILTER, STATE_ZERO_NO_LOAD As Boolean, SET_ZATECENO_AS_STVARNO_STANJE As Boolean)
        Try
            ' The warehouse from the filter becomes the document's warehouse before any row is
            ' loaded.
            lblSKLADISTE.Text = _filter.SKLADISTE
            m_DODUMENT.SKLADISTE_ID = _filter.SKLADISTE_ID
            _dtImput = dtImput
            _STATE_ZERO_NO_LOAD = STATE_ZERO_NO_LOAD
            _SET_ZATECENO_AS_STVARNO_STANJE = SET_ZATECENO_AS_STVARNO_STANJE
            ' A fresh worker is assigned to the field, so the Handles-bound DoWork,
            ' ProgressChanged and RunWorkerCompleted handlers attach to it. Cancellation and
            ' progress reporting must be enabled before the dialog starts it.
            bwWORK = New BackgroundWorker
            bwWORK.WorkerSupportsCancellation = True
            bwWORK.WorkerReportsProgress = True
            ' The progress range runs from 0 to the input row count, which matches the row index
            ' the worker reports. A Nothing table throws here, and the empty Catch ends the load
            ' without a message.
            _FRM_PROGRESS = New frm_HELP_PROGRES("", "Uvoz liste artikala u iventurnu listu ", 0, dtImput.Rows.Count, True)
            AddHandler _FRM_PROGRESS.Shown, Sub() bwWORK.RunWorkerAsync()
            If _FRM_PROGRESS.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                bwWORK.CancelAsync()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs on the worker thread and appends one item row per input row to m_ds_Stavke. The work is
    ''' done by the time RunWorkerCompleted recalculates and rebinds the grid.
    ''' </summary>
    Private Sub bwWORK_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwWORK.DoWork
        Try

            If _dtImput IsNot Nothing Then
                Dim qZATECENO As Double

                For i = 0 To _dtImput.Rows.Count - 1
                    Try


                        ' A row is skipped only when its STANJE is 0 and skipping zero rows is on.
                        ' With the flag off, zero rows load like any other row.
                        If Not (_dtImput.Rows(i).Item("STANJE") = 0 And _STATE_ZERO_NO_LOAD) Then

                            ' Cancellation is checked only for rows that are going to be loaded. A
                            ' pending cancel stops the loop, and the rows already added stay in
                            ' the table.
                            If bwWORK.CancellationPending Then
                                Exit For
                            End If
                            ' The row joins the table before its fields are set, so an exception
                            ' in a later assignment leaves it with only the values assigned so
                            ' far.
                            Dim dr As DataRow = m_ds_Stavke.Rows.Add
                            dr.Item("NAZIV") = _dtImput.Rows(i).Item("ART_NAZIV")
                            dr.Item("ARTIKAL_ID") = _dtImput.Rows(i).Item("ART_ID")
                            dr.Item("CODE") = _dtImput.Rows(i).Item("ART_SIFRA")
                            dr.Item("JED_MJERE") = _dtImput.Rows(i).Item("ART_MJERA")
                            dr.Item("ART_PN") = _dtImput.Rows(i).Item("ART_POVRATNA_NAKNADA")
                            dr.Item("OPIS") = ""
                            ' The stock from the input becomes the book quantity.
                            qZATECENO = _dtImput.Rows(i).Item("STANJE")
                            dr.Item("QUANTITY_KNJIGOVOTSTVO") = qZATECENO
                            ' The counted quantity copies the book quantity only when the flag is
                            ' on and the stock is above zero. Worked cases: stock 5 with the flag
                            ' on gives 5 and a difference of 0. Stock −2 with the flag on gives 0
                            ' and a difference of 2. Stock 5 with the flag off gives 0 and a
                            ' difference of −5.
                            If _SET_ZATECENO_AS_STVARNO_STANJE And qZATECENO > 0 Then
                                dr.Item("QUANTITY_STVARNO") = qZATECENO
                            Else
                                dr.Item("QUANTITY_STVARNO") = 0
                            End If
                            dr.Item("RAZLIKA") = dr.Item("QUANTITY_STVARNO") - _dtImput.Rows(i).Item("STANJE")
                            dr.Item("DELETED") = False
                            dr.Item("DELETE") = "BRIŠI"
                            dr.Item("ART_BAR_KOD") = _dtImput.Rows(i).Item("ART_BAR_KOD")
                            dr.Item("AG_NAME") = _dtImput.Rows(i).Item("AG_NAME")
                            ' The GetValue read replaces the value assigned on the line above.
                            dr.Item("AG_NAME") = GetValue(_dtImput.Rows(i), "AG_NAME")
                            dr.Item("AGM_NAME") = GetValue(_dtImput.Rows(i), "AGM_NAME")
                            dr.Item("PRICE_MPC") = GetValue(_dtImput.Rows(i), "ART_MPC")
                            dr.Item("PRICE_VPC") = GetValue(_dtImput.Rows(i), "ART_PRICE")
                            dr.Item("TAX_ID") = GetValue(_dtImput.Rows(i), "ART_TAXES_ID")
                            ' Both amounts are price times the counted quantity, so they are 0
                            ' whenever the counted quantity was left at 0.
                            dr.Item("IZNOS_MPC") = GetValue(_dtImput.Rows(i), "ART_MPC") * dr.Item("QUANTITY_STVARNO")
                            dr.Item("IZNOS_VPC") = GetValue(_dtImput.Rows(i), "ART_PRICE") * dr.Item("QUANTITY_STVARNO")

                            ' The percentage is unused. The row index travels as UserState and
                            ' drives the dialog's position.
                            bwWORK.ReportProgress(0, i)
                        End If
                    Catch ex As Exception
                        ' A failing row shows its message and the loop goes on with the next row.
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' When called from another thread, it re-posts itself to the dialog's thread with the same
    ''' arguments and returns. The posted call then passes the check and runs the update.
    ''' </summary>
    Private Sub bwWORK_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bwWORK.ProgressChanged
        ' BeginInvoke does not wait, so the worker keeps going while the dialog updates.
        If _FRM_PROGRESS.InvokeRequired Then _FRM_PROGRESS.BeginInvoke(New ProgressChangedEventHandler(AddressOf bwWORK_ProgressChanged), sender, e) : Exit Sub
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
    ''' Marshalled to the dialog's thread the same way as progress, then it finishes the load.
    ''' </summary>
    Private Sub bwWORK_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwWORK.RunWorkerCompleted
        If _FRM_PROGRESS.InvokeRequired Then _FRM_PROGRESS.BeginInvoke(New RunWorkerCompletedEventHandler(AddressOf bwWORK_RunWorkerCompleted), sender, e) : Exit Sub
        Try
            ' Closing, disposing, recalculating and restyling the grid happen only while the
            ' dialog is not yet disposed. Rebinding and the count caption below always run.
            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()
                Recalculate_Document_Data()
                SetDataGridAppearence_STAVKE()
            End If

            grdItems.DataSource = m_dv
            ' The caption counts the rows that pass the active grid filter, leaving out group-by
            ' header rows.
            Me.grdItems.Text = "Broj stavki u listi: " + grdItems.Rows.GetFilteredInNonGroupByRows().Length.ToString
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Toggles the grid's row filtering between two states, and the button image shows which state
    ''' is active.
    ''' </summary>
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        Try
            FILTER_ACTIVE = Not FILTER_ACTIVE
            If FILTER_ACTIVE Then ' ukljuceno filteracije
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
                grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Default
                grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow

            Else
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER
                grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Default
                grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
                ' Turning filtering off also clears every column filter in every band, so rows
                ' hidden by an earlier filter appear again.
                For Each band As Infragistics.Win.UltraWinGrid.UltraGridBand In grdItems.DisplayLayout.Bands
                    band.ColumnFilters.ClearAllFilters()
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' One progress dialog shared by every import path. The completion and progress handlers reach
    ''' it through this field.
    ''' </summary>
    Private _FRM_PROGRESS As frm_HELP_PROGRES

    ''' <summary>
    ''' The earlier inventory fetched for import options 1, 2 and 6. Its item count sets the
    ''' progress range.
    ''' </summary>
    Private _DOC As RM_Inventura
    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        ' The permission check runs before the Try, so only users who may administer the warehouse
        ' reach any import.
        If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE Then
            MessageBox.Show("Logirani korisnik nema prava na odabrnu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            ' Once a shortage or surplus document has been made from this inventory, no import is
            ' allowed.
            If m_DODUMENT.INV_MANJAK_ID > 0 Or m_DODUMENT.INV_VISAK_ID > 0 Then
                MessageBox.Show("Nije dozvoljeno mjenjanje inventure ukoliko je iz iste napravljen inventurni višak ili manjak!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' In mode 2 the user must switch to editing first.
            If m_mode = 2 Then
                MessageBox.Show("Za izmjenu kliknite na opciju 'Izmjeni'!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm As New frm_BASE_ChoseFORM(True)
            frm.ADD_OPTION(1, "Uvoz stanja iz prethodne inventure čije će se stanje pridodati zatečenom stanju", 0)
            frm.ADD_OPTION(2, "Uvoz stanja iz prethodne inventure čije će se stanje postaviti kao zatečeno stanje", 0)
            frm.ADD_OPTION(6, "Uvoz iz prethodne inventure tako da stupac 'Razlika' ostane ista", 0)
            frm.ADD_OPTION(3, "Uvoz iz liste barkodova - kreiranih preko barkod čitača", 0)
            frm.ADD_OPTION(5, "Uvoz stanja iz inventure zatvorene/arhivirane godine čije će se stanje postaviti kao zatečeno stanje", 0)
            frm.ADD_OPTION(7, "Uvoz iz excel liste artikala -  čije će se stanje pridodati zatečenom stanju", 0)
            frm.ADD_OPTION(4, "Odustani", 0)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The chosen option number is stored before branching, including the Cancel option
                ' 4.
                _m_FRM_CHOSED_OPTION = frm.OptionChosed
                If frm.OptionChosed = 1 Or frm.OptionChosed = 2 Or frm.OptionChosed = 6 Then
                    ' Option 6 turns on difference mode, and SetArtCount checks that first. Option
                    ' 6 leaves _ADD_STANJE as it was, and difference mode makes that value unused.
                    _RAZLIKA = (frm.OptionChosed = 6)
                    If frm.OptionChosed = 1 Then
                        _ADD_STANJE = True
                    ElseIf frm.OptionChosed = 2 Then
                        _ADD_STANJE = False
                    End If


                    Dim _filter As New BASE_FILTER
                    SetDefaultSkladisteToFilter(_filter)
                    ' The inventory picker opens on the default warehouse, from 1 January of the
                    ' current year to now.
                    _filter.DateFrom = New DateTime(Now.Year, 1, 1)
                    _filter.DateTo = Now
                    Dim cfrm As New frm_RM_INVENTURA_Administration(_filter, True)
                    If cfrm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Dim ID As Integer = cfrm.CHOSED_ID
                        If ID > 0 Then
                            Try

                                Dim frmGet As New frm_BASE_DB_Get
                                ' The fetch runs in its own modal form. isOK tells whether ResObj
                                ' holds the document; otherwise its error text is shown.
                                frmGet.SetAction(629, ID)
                                frmGet.ShowDialog()
                                If frmGet.isOK Then
                                    _DOC = frmGet.ResObj
                                    Dim Opis As String
                                    ' For option 6, Opis stays Nothing, and string concatenation
                                    ' treats it as empty, so the note line gets no suffix.
                                    If Not _RAZLIKA Then
                                        If _ADD_STANJE Then
                                            Opis = " - dodavanje"
                                        Else
                                            Opis = " - postavljanje"
                                        End If
                                    End If


                                    txtDescription.Text += vbNewLine + "Uvoz br: " + _DOC.DOC_ZAGLAVLJE_LABEL + " od " + DateToString(_DOC.DATE_DOCUMENT, False) + Opis
                                    ' Trimming removes the leading line break when the description
                                    ' was empty before.
                                    txtDescription.Text = txtDescription.Text.Trim
                                    ' The grid is unbound while the import worker changes the item
                                    ' rows.
                                    grdItems.DataSource = Nothing
                                    bwImportIventuraOld = New BackgroundWorker
                                    bwImportIventuraOld.WorkerSupportsCancellation = True
                                    bwImportIventuraOld.WorkerReportsProgress = True
                                    ' Here the worker starts before the progress dialog is built,
                                    ' unlike LoadLista, which starts it from the dialog's Shown
                                    ' event.
                                    bwImportIventuraOld.RunWorkerAsync()
                                    _FRM_PROGRESS = New frm_HELP_PROGRES("", "Uvoz stanja artikala iz inventure: " + _DOC.DOC_ZAGLAVLJE_LABEL, 0, _DOC.dtStavke.Rows.Count, False)
                                    If _FRM_PROGRESS.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                                        bwImportIventuraOld.CancelAsync()
                                    End If
                                Else
                                    MessageBox.Show(frmGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)

                                End If
                                frmGet.Dispose()
                            Catch ex As Exception
                                SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try
                        End If
                    End If
                ElseIf frm.OptionChosed = 5 Then

                    ' Option 5 reads a .pxi file in set mode, so each imported count replaces the
                    ' counted quantity.
                    _ADD_STANJE = False
                    _RAZLIKA = False
                    Dim opnfd As OpenFileDialog = New OpenFileDialog

                    opnfd.Filter = "pxi File(*.pxi)|*.pxi|All files (*.*)|*.*"
                    opnfd.FilterIndex = 1
                    opnfd.RestoreDirectory = True

                    If opnfd.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    Else
                        ' Cancelling the file dialog ends the whole click.
                        Exit Sub

                    End If
                    Dim FILE_PATH As String
                    Dim add As String = ""
                    FILE_PATH = opnfd.FileName
                    m_DT = OpenDelimitedFile(FILE_PATH, True, ";", 1250)

                    ' An empty file starts no worker and opens no progress dialog.
                    If m_DT.Rows.Count > 0 Then
                        bwImportIventuraOld = New BackgroundWorker
                        bwImportIventuraOld.WorkerSupportsCancellation = True
                        bwImportIventuraOld.WorkerReportsProgress = True
                        bwImportIventuraOld.RunWorkerAsync()
                        ' The progress title comes from the SI_LABEL value of the file's first
                        ' row.
                        _FRM_PROGRESS = New frm_HELP_PROGRES("", "Uvoz datoteke: " + GetStringValue(m_DT.Rows(0), "SI_LABEL") + "!", 0, m_DT.Rows.Count, True)
                        If _FRM_PROGRESS.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                            bwImportIventuraOld.CancelAsync()
                        End If
                    End If

                    Dim _filter As New BASE_FILTER
                    SetDefaultSkladisteToFilter(_filter)
                    _filter.DateFrom = New DateTime(Now.Year, 1, 1)
                    _filter.DateTo = Now
                    Dim cfrm As New frm_RM_INVENTURA_Administration(_filter, True)
                ElseIf frm.OptionChosed = 7 Then
                    ' Option 7 reads an Excel sheet in add mode; _ADD_STANJE is set to True again
                    ' once rows are found.
                    _ADD_STANJE = False
                    Dim opnfd As OpenFileDialog = New OpenFileDialog

                    opnfd.Filter = "xls File(*.xls)|*.xls|All files (*.*)|*.*"
                    opnfd.FilterIndex = 1
                    opnfd.RestoreDirectory = True

                    If opnfd.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    Else
                        Exit Sub

                    End If
                    Dim SHEET_NAME As String = ""
                    Dim FILE_PATH As String
                    FILE_PATH = opnfd.FileName
                    Dim DtSheets As New DataTable
                    Dim cnEXCEL As OleDb.OleDbConnection
                    ' Files ending in "xls" open through the Jet provider as Excel 8.0, and any
                    ' other file through the ACE provider as Excel 12.0. HDR=YES takes the first
                    ' row as column names, and IMEX=1 reads mixed columns as text.
                    If FILE_PATH.EndsWith("xls") Then
                        cnEXCEL = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + FILE_PATH + ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1"";")
                    Else
                        cnEXCEL = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + FILE_PATH + ";Extended Properties=""Excel 12.0;HDR=YES;IMEX=1"";")
                    End If

                    cnEXCEL.Open()
                    Try
                        ' The schema query lists only objects of type TABLE. The loop keeps the
                        ' first name that contains "$" and also contains "UVOZ" in any letter
                        ' case.
                        DtSheets = cnEXCEL.GetOleDbSchemaTable(Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

                        For Each row In DtSheets.Rows
                            If row.Item(3) = "TABLE" Then

                                If InStr(row.Item(2), "$") > 0 Then
                                    If row.Item(2).ToString.ToUpper.IndexOf("UVOZ") > -1 Then
                                        SHEET_NAME = row.Item(2)
                                        Exit For
                                    End If
                                End If

                            End If
                        Next

                        ' With no matching sheet the click ends here, and Finally still disposes
                        ' the connection.
                        If SHEET_NAME.Trim = "" Then
                            MessageBox.Show("Nepostojeći list 'UVOZ'!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                        ' The constant column export is placed before all sheet columns in m_DT.
                        Dim Query As String = "select 1 as export, *  from [" & SHEET_NAME & "]"
                        m_DT = New DataTable
                        Dim cmd As New System.Data.OleDb.OleDbDataAdapter
                        cmd.SelectCommand = New System.Data.OleDb.OleDbCommand(Query, cnEXCEL)

                        cmd.Fill(m_DT)
                    Finally
                        ' The connection is released before the worker starts, because the sheet
                        ' is already in m_DT.
                        cnEXCEL.Dispose()
                    End Try
                    If m_DT.Rows.Count > 0 Then
                        ' Excel counts are added to the counted quantities, not set or derived
                        ' from the difference.
                        _RAZLIKA = False
                        _ADD_STANJE = True
                        bwImportExcel = New BackgroundWorker
                        bwImportExcel.WorkerSupportsCancellation = True
                        bwImportExcel.WorkerReportsProgress = True
                        bwImportExcel.RunWorkerAsync()
                        _FRM_PROGRESS = New frm_HELP_PROGRES("", "Uvoz stanja iz excel datoteke!", 0, m_DT.Rows.Count, True)
                        If _FRM_PROGRESS.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                            bwImportExcel.CancelAsync()
                        End If
                    End If

                ElseIf frm.OptionChosed = 3 Then
                    ' The barcode form is given the item table itself.
                    Dim frmBarCode As New frm_RM_INVENTURA_IMPORT_BAR_CODE_LIST(m_ds_Stavke)
                    frmBarCode.ShowDialog()
                    frmBarCode.Dispose()
                End If


            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Merges one article count into the item table. The first row with a matching ARTIKAL_ID is
    ''' updated and the method returns; rows flagged DELETED are matched like any other.
    ''' </summary>
    Public Sub SetArtCount(iART_ID As Integer, dCount As Double, Optional dRazlika As Double = 0)
        Try
            Debug.WriteLine(iART_ID.ToString + "  search  ")
            For i = 0 To m_ds_Stavke.Rows.Count - 1
                If GetValue(m_ds_Stavke.Rows(i), "ARTIKAL_ID") = iART_ID Then
                    ' Difference mode rebuilds the counted quantity so the given difference holds.
                    ' Example: book 10 with dRazlika −2 gives counted 8 and RAZLIKA −2.
                    If _RAZLIKA Then
                        Dim qknjigovodstvo = m_ds_Stavke.Rows(i).Item("QUANTITY_KNJIGOVOTSTVO")
                        m_ds_Stavke.Rows(i).Item("QUANTITY_STVARNO") = dRazlika + qknjigovodstvo
                    Else
                        ' Add mode: counted 3 plus dCount 2 gives 5. Set mode simply puts dCount
                        ' in place.
                        If _ADD_STANJE Then
                            Debug.WriteLine(iART_ID.ToString + "  -->  " + dCount.ToString)
                            Dim q As Double = m_ds_Stavke.Rows(i).Item("QUANTITY_STVARNO")
                            m_ds_Stavke.Rows(i).Item("QUANTITY_STVARNO") = q + dCount
                        Else
                            m_ds_Stavke.Rows(i).Item("QUANTITY_STVARNO") = dCount
                        End If
                    End If
                    ' Amounts and difference are recomputed from the new counted quantity
                    ' whichever mode changed it.
                    m_ds_Stavke.Rows(i).Item("IZNOS_MPC") = m_ds_Stavke.Rows(i).Item("PRICE_MPC") * m_ds_Stavke.Rows(i).Item("QUANTITY_STVARNO")
                    m_ds_Stavke.Rows(i).Item("IZNOS_VPC") = m_ds_Stavke.Rows(i).Item("PRICE_VPC") * m_ds_Stavke.Rows(i).Item("QUANTITY_STVARNO")
                    m_ds_Stavke.Rows(i).Item("RAZLIKA") = m_ds_Stavke.Rows(i).Item("QUANTITY_STVARNO") - m_ds_Stavke.Rows(i).Item("QUANTITY_KNJIGOVOTSTVO")
                    Exit Sub
                End If
            Next



            ' No row matched, so a new row is built from the article's data for the document's
            ' warehouse. Its book quantity is the warehouse count, and its counted quantity is
            ' dCount in every mode; dRazlika is not used here.
            Dim ART As New FIN_Artical(iART_ID, m_DODUMENT.SKLADISTE_ID)
            Dim dr As DataRow = m_ds_Stavke.Rows.Add()
            dr.Item("ARTIKAL_ID") = ART.ArticleID
            dr.Item("ART_PN") = ART.POVRATNA_NAKNADA
            dr.Item("JED_MJERE") = ART.MJERA
            dr.Item("CODE") = ART.SIFRA
            dr.Item("NAZIV") = ART.NAZIV
            dr.Item("QUANTITY_KNJIGOVOTSTVO") = ART.ART_COUNT_ON_SKLADISTE
            dr.Item("QUANTITY_STVARNO") = dCount
            dr.Item("AG_NAME") = ART.GROUP
            dr.Item("ART_BAR_KOD") = ART.BAR_KOD
            dr.Item("DELETED") = False
            dr.Item("DELETE") = "BRIŠI"
            dr.Item("PRICE_MPC") = ART.MPC
            dr.Item("PRICE_VPC") = ART.PRICE
            dr.Item("TAX_ID") = ART.TAXES_ID
            dr.Item("IZNOS_MPC") = dr.Item("PRICE_MPC") * dr.Item("QUANTITY_STVARNO")
            dr.Item("IZNOS_VPC") = dr.Item("PRICE_VPC") * dr.Item("QUANTITY_STVARNO")
            ' Example: warehouse count 4 with dCount 1 gives RAZLIKA −3.
            dr.Item("RAZLIKA") = dr.Item("QUANTITY_STVARNO") - dr.Item("QUANTITY_KNJIGOVOTSTVO")

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rows read by the .pxi or Excel import. Their count sets the progress range for those
    ''' imports.
    ''' </summary>
    Private m_DT As DataTable
    ''' <summary>
    ''' Last option chosen in the import chooser, including Cancel.
    ''' </summary>
    Private _m_FRM_CHOSED_OPTION As Integer
End Class
