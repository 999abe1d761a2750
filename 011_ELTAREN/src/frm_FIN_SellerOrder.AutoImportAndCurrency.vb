' Handles item import, background article matching, currency conversion and several toolbar
' actions of the seller order form. The import button offers a semicolon-delimited .px file or an
' Excel sheet whose name contains UVOZ. Both routes fill the shared _dt table and record the route
' in m_EXPORT_OPTION, which bwWORK_DoWork checks before it matches rows by article code and adds
' them through AddArticleToGrid. The worker reports each row index to _FRM_PROGRESS, and on
' completion grdStavke is rebound to m_dtDataSource and recalculated. Choosing a currency stores
' its rate on m_SellerOrder, and ResetTecaj then converts between PRICE and VPC_VALUTA on the grid
' rows.
Imports DRATATO
Imports Microsoft.Reporting.WinForms
Imports Infragistics.Win.UltraWinGrid


Partial Public Class frm_FIN_SellerOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lets the user pick an import source and then runs one of two paths. Option 2 hands the file
    ''' contents to LoadToMatchTable. Option 21 builds a match table from an Excel sheet, lets the
    ''' user confirm it in a grid, and adds the confirmed rows directly.
    ''' </summary>
    Private Sub btnAutoImport_Click(sender As Object, e As EventArgs) Handles btnAutoImport.Click
        Try
            ' The import is refused entirely while the form is in mode 2.
            If m_mode = 2 Then Exit Sub

            Dim ALLOW_EXPORT As Boolean = True
            Dim ALLOW_EXPORT_MESS As String = ""

            If Not ALLOW_EXPORT Then
                If ALLOW_EXPORT_MESS <> "" Then
                    MessageBox.Show(ALLOW_EXPORT_MESS, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    SendKeys.Send("{ENTER}")
                    Exit Sub
                End If
            End If

            ' The chooser returns the numeric ID passed to ADD_OPTION in OptionChosed, so the
            ' If/ElseIf chain below must use the same values 2, 21 and 3.
            Dim frm As New frm_BASE_ChoseFORM(True)
            frm.ADD_OPTION(2, "Uvoz artikala iz telravo datoteke ", 0)

            frm.ADD_OPTION(21, "Uvoz artikala iz excel datoteke", 0)
            frm.ADD_OPTION(3, "Odustani", 0)

            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frm.OptionChosed = 2 Then
                    '------------------------------------------------------'
                    m_EXPORT_OPTION = 2

                    ' Cancelling the file dialog leaves m_EXPORT_OPTION already set to 2 but
                    ' touches nothing else.
                    Dim theDialog As New OpenFileDialog()
                    theDialog.Filter = "px File(*.px)|*.px"
                    theDialog.FilterIndex = 1
                    theDialog.RestoreDirectory = True

                    If theDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    Else
                        Exit Sub
                    End If

                    Dim DatotekaNaziv As String = ""
                    Dim filePath As String = theDialog.FileName

                    ' Reads the file as a table with a header row, ";" as separator and code page
                    ' 1250. The result replaces _dt, which the background worker later reads.
                    _dt = mod_IO_Files.OpenDelimitedFile(filePath, True, ";", 1250)

                    ' Only the first row's BASE_VALUTA_ISO is compared with the program's base
                    ' currency. A file with no data rows makes Rows(0) throw, and the outer Catch
                    ' shows that message.
                    If GetStringValue(_dt.Rows(0), "BASE_VALUTA_ISO") <> G_Postavke_DB.BASE_VALUTA_ISO Then
                        MessageBox.Show("Ne podudara se valuta exporta i programa!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    LoadToMatchTable(_dt, True)
                ElseIf frm.OptionChosed = 21 Then
                    ' Setting 21 here makes bwWORK_DoWork process _dt if the worker runs
                    ' afterwards.
                    m_EXPORT_OPTION = 21
                    ' Excel import is blocked once the system year is closed; the .px path has no
                    ' such check.
                    If G_Postavke_DB.SYS_YEAR_CLOSED Then
                        MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If


                    Dim FILE_PATH As String = ""

                    Dim theDialog As New OpenFileDialog()
                    theDialog.Filter = "xls File(*.xls)|*.xls|All files (*.*)|*.*"
                    theDialog.InitialDirectory = FILE_PATH
                    theDialog.FilterIndex = 1
                    theDialog.RestoreDirectory = True

                    If theDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        FILE_PATH = theDialog.FileName

                    Else
                        Exit Sub
                    End If


                    Dim ListList As String = ""


                    Dim filePath As String = theDialog.FileName

                    Dim dtExcel As DataTable = New DataTable
                    Dim _dtSheet As DataTable = New DataTable
                    Dim conn As System.Data.OleDb.OleDbConnection
                    ' The provider is chosen only by the path's ending. "a.xls" opens with Jet 4.0
                    ' as Excel 8.0, while "a.xlsx" does not end with "xls" and opens with ACE
                    ' 12.0. HDR=YES takes the first sheet row as column names, which the later
                    ' lookups by SIFRA, NAZIV, VPC and so on depend on.
                    If filePath.EndsWith("xls") Then
                        conn = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & filePath & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1"";")
                    Else
                        conn = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & filePath & ";Extended Properties=""Excel 12.0;HDR=YES;IMEX=1"";")
                    End If


                    Try
                    conn.Open()

                    ' The schema table lists the workbook's tables; item 2 is the table name and
                    ' item 3 its type. Only worksheets, whose names contain "$", are considered.
                    _dtSheet = conn.GetOleDbSchemaTable(Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
                    For Each row In _dtSheet.Rows
                        If row.Item(3) = "TABLE" Then
                            If InStr(row.Item(2), "$") > 0 Then
                                ' Matching is case-insensitive and takes the first hit, so a sheet
                                ' named "Uvoz$" or "UVOZ_2$" is used. Any other sheets are
                                ' ignored.
                                If row.Item(2).ToString().ToUpper().IndexOf("UVOZ") > -1 Then
                                    ListList = row.Item(2)
                                    Exit For
                                End If
                            End If
                        End If
                    Next

                    ' When no sheet matches, the message is shown but the method continues with an
                    ' empty dtExcel. _dt then has no rows and no selection grid opens.
                    If ListList.Trim() = "" Then
                        MessageBox.Show("Nepostojeći list 'UVOZ'!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        ' The sheet name is bracketed because it contains "$". The constant column
                        ' export = 1 is prepended to every row read.
                        Dim sql As String = "select 1 as export, *  from [" + ListList + "]"


                        Dim da As System.Data.OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
                        da.SelectCommand = New System.Data.OleDb.OleDbCommand(sql, conn)
                        da.Fill(dtExcel)
                    End If
                    Finally
                        conn.Dispose()
                    End Try


                    '-------------IZRADA MATCH DATA TABLE KOJA CE SE PODIGLI U LISTU ARTIKALA NA EKRANU------------------'
                    _dt = New DataTable()
                    ' These columns form the layout that selection grid 36 receives. PRICE carries
                    ' the sheet's VPC, and ART_ID and ART_NAZIV_TELRAVO are filled only from the
                    ' database lookup below.
                    _dt.Columns.Add("ART_ID", GetType(Integer))
                    _dt.Columns.Add("ART_NAZIV_TELRAVO", GetType(String))

                    _dt.Columns.Add("ART_NAZIV", GetType(String))
                    _dt.Columns.Add("ART_SIFRA", GetType(String))
                    _dt.Columns.Add("ART_SIFRA_DOBAVLJACA", GetType(String))
                    _dt.Columns.Add("OPIS", GetType(String))
                    _dt.Columns.Add("ART_BAR_KOD", GetType(String))
                    _dt.Columns.Add("JED_MJERE", GetType(String))
                    _dt.Columns.Add("QUANTITY", GetType(Double))
                    _dt.Columns.Add("PRICE", GetType(Double))
                    _dt.Columns.Add("VPC_VALUTA", GetType(Double))
                    _dt.Columns.Add("PRICE_JED", GetType(Double))
                    _dt.Columns.Add("RABAT", GetType(Double))
                    _dt.Columns.Add("PRICE_TOTAL", GetType(Double))
                    _dt.Columns.Add("PN", GetType(Double))
                    _dt.Columns.Add("AKCIJE", GetType(String))

                    Dim GetDataList As New DAL_DB_FINANCE(G_ConString)

                    ' GetStringValue and GetValue read each sheet cell by header name, so the
                    ' sheet must use exactly those headers.
                    For i As Integer = 0 To dtExcel.Rows.Count - 1
                        Dim drADD As DataRow = _dt.NewRow()


                        Dim ART_ID As Integer = 0
                        Dim ART_SIFRA As String = GetStringValue(dtExcel.Rows(i), "SIFRA")
                        Dim ART_NAZIV As String = GetStringValue(dtExcel.Rows(i), "NAZIV")
                        Dim OPIS As String = GetStringValue(dtExcel.Rows(i), "OPIS")

                        Dim VPC As Double = GetValue(dtExcel.Rows(i), "VPC")
                        Dim VPC_VALUTA As Double = GetValue(dtExcel.Rows(i), "VPC_VALUTA")
                        Dim QUANTITY As Double = GetValue(dtExcel.Rows(i), "KOLICINA")
                        Dim RABAT As Double = GetValue(dtExcel.Rows(i), "RABAT")


                        drADD("ART_NAZIV") = ART_NAZIV
                        drADD("ART_SIFRA") = ART_SIFRA
                        drADD("PRICE") = VPC
                        drADD("VPC_VALUTA") = VPC_VALUTA

                        drADD("QUANTITY") = QUANTITY
                        drADD("RABAT") = RABAT

                        ' An empty OPIS falls back to the sheet's article name, so the description
                        ' column is never left blank for a kept row.
                        If (OPIS = "") Then
                            drADD("OPIS") = ART_NAZIV
                        Else
                            drADD("OPIS") = OPIS
                        End If


                        drADD("AKCIJE") = "Akcije"

                        ' Sheet rows with an empty SIFRA are dropped. The row is added to _dt
                        ' before the lookup, and ART_ID and ART_NAZIV_TELRAVO stay DBNull when no
                        ' article has that code. Only the first article returned for the code is
                        ' used.
                        If ART_SIFRA <> "" Then

                            _dt.Rows.Add(drADD)
                            Dim get_art As DataTable = GetDataList.FIN_ARTIKLI_GetBySifra(ART_SIFRA)

                            If get_art.Rows.Count > 0 Then
                                Dim ART_NAZIV_TELRAVO As String = GetValue(get_art.Rows(0), "ART_NAZIV")
                                ART_ID = GetValue(get_art.Rows(0), "ART_ID")
                                drADD("ART_ID") = ART_ID
                                drADD("ART_NAZIV_TELRAVO") = ART_NAZIV_TELRAVO
                            End If

                        End If

                    Next

                    ' The selection grid returns the rows the user accepted in M_DT. Unmatched
                    ' rows can appear in it, since they are in _dt with a null ART_ID.
                    If _dt.Rows.Count > 0 Then
                        Dim frm_GRID As New frm_ITEM_GRID(36, _dt, False, False, Nothing, False, True, False, False)    'IMPORT ARTIKALA IZ DRUGOG NALOGA'
                        If frm_GRID.ShowDialog() = Windows.Forms.DialogResult.OK Then


                            Dim ART_ID As Integer

                            Dim OPIS As String


                            Dim QUANTITY As Double
                            Dim RABAT As Double
                            Dim VPC As Double
                            Dim VPC_VALUTA As Double

                            ' Values are read back from M_DT rather than _dt, so edits made in the
                            ' grid, such as quantity or discount, are what get added.
                            For i As Integer = 0 To frm_GRID.M_DT.Rows.Count - 1

                                ART_ID = GetValue(frm_GRID.M_DT.Rows(i), "ART_ID")

                                QUANTITY = GetValue(frm_GRID.M_DT.Rows(i), "QUANTITY")
                                VPC = GetValue(frm_GRID.M_DT.Rows(i), "PRICE")
                                VPC_VALUTA = GetValue(frm_GRID.M_DT.Rows(i), "VPC_VALUTA")
                                RABAT = GetValue(frm_GRID.M_DT.Rows(i), "RABAT")


                                OPIS = GetValue(frm_GRID.M_DT.Rows(i), "OPIS")


                                ' Rows whose code matched no article have ART_ID 0 here and are
                                ' skipped silently.
                                If ART_ID > 0 Then

                                    AddArticleToGrid(ART_ID, QUANTITY, RABAT, VPC, VPC_VALUTA, OPIS)

                                End If


                            Next
                        End If

                        ' The grid form is disposed whether the user confirmed or cancelled.
                        frm_GRID.Dispose()

                    End If


                ElseIf frm.OptionChosed = 3 Then
                    Exit Sub
                End If
            End If


        Catch ex As Exception
            ' Any failure in either import path, including file, OLE DB or database errors, ends
            ' up here as a message box.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the BackgroundWorker thread and acts only for the Excel route. For each _dt row it
    ''' looks up the article by code, accepts it when the names match ignoring case, and otherwise
    ''' asks the user whether the names refer to the same article.
    ''' </summary>
    Private Sub bwWORK_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwWORK.DoWork
        Try


            If m_EXPORT_OPTION = 21 Then
                Dim DAL As New DAL_DB_FINANCE(G_ConString)


                Dim ART_ID As Integer

                Dim ART_SIFRA As String
                Dim ART_NAZIV As String
                Dim Quantity As Double


                Dim ART_NAZIV_DB As String


                Dim dtKup As DataTable

                If _dt.Rows.Count > 0 Then

                    Dim OIB As String = GetStringValue(_dt.Rows(0), "OIB")
                    If OIB <> "" Then
                        Dim KUP_dat As New DAL_DB_BASE_MODUL(G_ConString)
                        dtKup = KUP_dat.COMPANY_GetByOIB(OIB)

                    End If
                End If


                ' Each row is attempted independently, so an exception in one row is swallowed by
                ' the inner Catch and the loop moves on.
                For i As Integer = 0 To _dt.Rows.Count - 1
                    Try
                        ART_ID = 0
                        ART_SIFRA = GetValue(_dt.Rows(i), "ART_SIFRA")
                        ART_NAZIV = GetValue(_dt.Rows(i), "ART_NAZIV")

                        ' The quantity is read from a KOLICINA column of _dt, and its absolute
                        ' value is what gets added, so -3 becomes 3.
                        Quantity = GetValue(_dt.Rows(i), "KOLICINA")
                        dtKup = DAL.FIN_ARTIKLI_GetBySifra(ART_SIFRA)
                        If dtKup.Rows.Count > 0 Then
                            ART_NAZIV_DB = GetValue(dtKup.Rows(0), "NAZIV")

                            ' For example, "VIJAK M8" in the file and "Vijak m8" in the database
                            ' count as the same name. A real difference requires a Yes answer
                            ' before ART_ID is taken.
                            If ART_NAZIV_DB.ToUpper.Equals(ART_NAZIV.ToUpper) Then
                                ART_ID = GetValue(dtKup.Rows(0), "ART_ID")
                            Else
                                If MessageBox.Show("Artikal ima istu šifru: '" & ART_SIFRA & "' ali različit naziv. " & vbCrLf &
                                      "Da li je artikal '" & ART_NAZIV & "' istovjetan artiklu iz liste artikala pod nazivom '" & ART_NAZIV_DB & "'?", "UPIT", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
                                    ART_ID = GetValue(dtKup.Rows(0), "ART_ID")
                                End If
                            End If
                        End If

                        ' A missing article is reported by code, and AddArticleToGrid is still
                        ' called with ART_ID 0, zero prices and discount, and an empty
                        ' description.
                        If ART_ID = 0 Then
                            MessageBox.Show("Nepostojeći artikal! Šifra: " & ART_SIFRA)
                        End If
                        AddArticleToGrid(ART_ID, Math.Abs(Quantity), 0, 0, 0, "")

                    Catch ex As Exception
                    End Try
                    ' The row index is sent as UserState with a percentage of 0;
                    ' bwWORK_ProgressChanged reads the index, not the percentage.
                    bwWORK.ReportProgress(0, i)
                Next
            End If


        Catch ex As Exception
            ' Rethrowing hands the exception to the BackgroundWorker, which exposes it as e.Error
            ' in bwWORK_RunWorkerCompleted.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread for each ReportProgress call.
    ''' </summary>
    Private Sub bwWORK_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bwWORK.ProgressChanged
        Try


            If _FRM_PROGRESS IsNot Nothing Then
                If Not _FRM_PROGRESS.IsDisposed Then
                    ' The progress form is updated only while it still exists, so progress
                    ' arriving after it is closed is ignored.
                    _FRM_PROGRESS.SetProgres(CInt(e.UserState), 0)
                End If
            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closing the progress form, recalculating and focusing the grid happen only if that form is
    ''' still open. The error message, rebinding and row count run in every case.
    ''' </summary>
    Private Sub bwWORK_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwWORK.RunWorkerCompleted
        Try

            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()
                Recalculate()

                Me.ActiveControl = grdStavke

            End If
            ' This shows exceptions rethrown by bwWORK_DoWork; rows that failed individually were
            ' already swallowed there.
            If e.Error IsNot Nothing Then SHOW_EXCEPTION_MESSAGE(e.Error.Message)
            grdStavke.DataSource = m_dtDataSource
            ' Rebinding to m_dtDataSource makes the rows added by the worker visible. The caption
            ' counts only rows that pass the current filter and are not group-by rows.
            grdStavke.Text = "Broj stavki u listi: " & grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen currency's ID, rate and name onto m_SellerOrder and the form, then
    ''' reprices the rows at the new rate.
    ''' </summary>
    Private Sub btnListValute_Click(sender As Object, e As EventArgs) Handles btnListValute.Click
        Try

            Dim frm As New frm_BASE_ValutaLista_O(True)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frm.grdItems.ActiveRow IsNot Nothing Then
                    m_SellerOrder.VALUTA_ID = frm.CHOSED_VALUTA_ID
                    m_SellerOrder.VALUTA_TECAJ = frm.CHOSED_VALUTA_TECAJ
                    m_SellerOrder.VALUTA_NAZIV = frm.CHOSED_VALUTA_NAME

                    lblValuta.Text = m_SellerOrder.VALUTA_NAZIV
                    neVALUTA_TECAJ.Value = m_SellerOrder.VALUTA_TECAJ
                    ' ResetTecaj reads the rate from neVALUTA_TECAJ, so that editor must be set
                    ' before this call.
                    ResetTecaj()
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps PRICE and VPC_VALUTA consistent through the rate in neVALUTA_TECAJ. A row with no
    ''' foreign price gets one derived from PRICE, and a row that has one gets PRICE recomputed from
    ''' it.
    ''' </summary>
    Public Sub ResetTecaj()
        Try

            For i As Integer = 0 To grdStavke.Rows.Count - 1
                ' For example, PRICE 75.00 at rate 7.5 gives VPC_VALUTA 10.00. A row with
                ' VPC_VALUTA 10.00 at rate 7.53 gets PRICE 75.30. Both results are rounded to two
                ' decimals.
                If grdStavke.Rows(i).Cells("VPC_VALUTA").Value.Equals(DBNull.Value) Then
                    grdStavke.Rows(i).Cells("VPC_VALUTA").Value = Math.Round(grdStavke.Rows(i).Cells("PRICE").Value / neVALUTA_TECAJ.Value, 2)
                Else
                    ' Because the foreign price wins whenever it is set, changing the rate
                    ' reprices PRICE and leaves VPC_VALUTA unchanged. An exception stops the loop
                    ' without a message, leaving later rows as they were.
                    grdStavke.Rows(i).Cells("PRICE").Value = Math.Round(grdStavke.Rows(i).Cells("VPC_VALUTA").Value * neVALUTA_TECAJ.Value, 2)
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Re-runs the grid layout setup so it reflects the currency checkbox. The handle check skips
    ''' this while the form is still being constructed.
    ''' </summary>
    Private Sub cbIS_VALUTA_CheckedChanged(sender As Object, e As EventArgs) Handles cbIS_VALUTA.CheckedChanged
        If Me.IsHandleCreated Then
            grdStavke_InitializeLayout(Nothing, Nothing)
        End If

    End Sub

    Private Sub btnProvjera_Click(sender As Object, e As EventArgs) Handles btnProvjera.Click
    End Sub

    ''' <summary>
    ''' Opens the detail of the recipe linked to the order.
    ''' </summary>
    Private Sub lblRecept_Click(sender As Object, e As EventArgs) Handles lblRecept.Click
        ShowReceptDetail(m_SellerOrder.RECEPT_ID)
    End Sub

    ''' <summary>
    ''' Shows a recap report for this order. Users without the recap-report right are stopped before
    ''' any data is fetched.
    ''' </summary>
    Private Sub btnRekapitulacija_Click(sender As Object, e As EventArgs) Handles btnRekapitulacija.Click
        Try
            If G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim _FLT As New BASE_FILTER

            ' The filter carries the order ID and index 2. frm_BASE_DB_Get runs action 119 with it
            ' and returns a DataSet in ResObj.
            _FLT.SO_ID = m_SellerOrder.ID
            _FLT.INDEX = 2

            Dim frmGET As New frm_BASE_DB_Get
            frmGET.SetAction(119, _FLT)


            frmGET.ShowDialog()

            If frmGET.isOK Then
                Dim DS As DataSet = frmGET.ResObj

                ' Only the first table of the returned DataSet is shown, using grid layout 18.
                Dim frm As New frm_ITEM_GRID(18, DS.Tables(0), True, False, Nothing, False, False, False, False)
                frm.ShowDialog()

                frm.Dispose()

            Else
                MessageBox.Show(frmGET.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            frmGET.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Renders the order's print report, writes it as a PDF to the temp folder, and opens a mail
    ''' window with that file attached.
    ''' </summary>
    Private Sub btnSendMail_Click(sender As Object, e As EventArgs) Handles btnSendMail.Click
        Try
            Dim report As New LocalReport
            Dim frmReport As New frm_Report

            ' Nothing is sent when the report cannot be prepared for this order.
            If frmReport.FIN_ISPIS_ProdajniNalog(report, m_SellerOrder, False) Then
                Dim pathPrint As String
                pathPrint = System.IO.Path.GetTempPath()

                Dim printer As New BASE_PrintReport
                printer.PrintReport(report, 0, pathPrint, "")
                ' The attachment path is built from the temp folder plus the report's DisplayName
                ' and ".PDF". This matches the file only if PrintReport used the same name in that
                ' folder.
                pathPrint = pathPrint & report.DisplayName & ".PDF"
                ' Backslashes are doubled before the path is given to the MAPI helper, so
                ' "C:\Temp\a.PDF" becomes "C:\\Temp\\a.PDF".
                pathPrint = pathPrint.Replace("\", "\\")

                Dim mapi As New BASE_MAPI
                ' The recipient, subject and body all come from the order object; the user can
                ' still edit the message in the popup.
                mapi.AddAttachment(pathPrint)
                mapi.AddRecipientTo(m_SellerOrder.GetMail())
                mapi.SendMailPopup(m_SellerOrder.Get_EMAIL_SUBJECT(False), m_SellerOrder.Get_EMAIL_Message())


            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the list of service records for this order.
    ''' </summary>
    Private Sub btnListRN_Click(sender As Object, e As EventArgs) Handles btnListRN.Click
        Try
            Dim frm As New frm_SER_SN_List(False, m_SellerOrder, Nothing)
            frm.ShowDialog()
            ' A change made in the child list marks the order form as changed too.
            If frm.ISChanged Then
                ISChanged = True
            End If
            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only available when profit centres are enabled in the database settings.
    ''' </summary>
    Private Sub btnListProfCent_Click(sender As Object, e As EventArgs) Handles btnListProfCent.Click
        Try
            If Not G_Postavke_DB.FIN_HAVE_PROFITNI_CENTAR Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            ' List type 12 is the chooser used here. The selected ID and name are written back
            ' only when a row was active at OK.
            Dim frm As New frm_ITEM_LIST(True, 12, False, 550, 1, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frm.grdItems.ActiveRow IsNot Nothing Then
                    m_SellerOrder.PROFITNI_CENTAR_ID = frm.CHOSED_ID
                    lblSNV_PROF_CENT.Text = frm.CHOSED_NAME
                    m_SellerOrder.PROFITNI_CENTAR_NAZIV = frm.CHOSED_NAME

                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the grid's filter row on and off. The button image shows which state a click will
    ''' switch to.
    ''' </summary>
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        Try


            FILTER_ACTIVE = Not FILTER_ACTIVE

            If FILTER_ACTIVE Then
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
                grdStavke.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                ' Both branches set the Contains operator and the filter-row UI, so turning
                ' filtering back on always starts from the same settings.
                grdStavke.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                grdStavke.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            Else
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER
                grdStavke.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                grdStavke.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                grdStavke.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
                ' Turning filtering off also clears every band's filters; otherwise rows hidden by
                ' the last filter would stay hidden.
                Dim band As UltraGridBand
                For Each band In grdStavke.DisplayLayout.Bands
                    band.ColumnFilters.ClearAllFilters()
                Next
            End If


        Catch ex As Exception

        End Try
    End Sub

End Class
