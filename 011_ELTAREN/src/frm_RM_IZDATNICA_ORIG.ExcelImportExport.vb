' Event handlers for a stock-document form: they export the item grid to an Excel workbook,
' recalculate prices in the database, pick a machine, run the SWING_EXPORT_ROBNI_DOCUMENT export,
' check availability, and import item rows from m_DT on a background worker. The import runs in
' bwImportExcel_DoWork. Each row is added to m_ds_Stavke on the UI thread through Invoke, and the
' row index goes to ProgressChanged, which moves _FRM_PROGRESS. RunWorkerCompleted then closes the
' progress form, commits the grid and recalculates document totals. The handlers share m_DODUMENT,
' m_ds_Stavke and grdStavke.
Imports System.ComponentModel
Imports System.Media
Imports System.Security.Permissions

Imports Infragistics.Shared
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Documents.Excel

Imports DRATATO
Imports DRATATO.PrintingClass
Imports System.ComponentModel.Design

Partial Public Class frm_RM_IZDATNICA_ORIG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The export puts a title cell in row 0, writes the grid below it, saves to the chosen path
    ''' and offers to open the file.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExcel.Click
        Try
            ' A user without export rights gets no message; the handler just returns.
            If Not G_Korisnik_Logged.CanExportToExcell() Then Exit Sub

            Dim sfd As New SaveFileDialog
            With sfd
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            Dim sFileName As String
            If sfd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                sFileName = sfd.FileName
            Else
                Exit Sub
            End If

            Dim MyWBook As Workbook
            MyWBook = New Workbook
            Dim MyWSheet As Worksheet
            MyWSheet = MyWBook.Worksheets.Add("Stavke")

            With MyWSheet
                .Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
                .Rows(0).Cells(0).CellFormat.Font.Height = 300
                .Rows(0).Cells(0).Value = "Izdatnica: " & m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            End With


            ' Export starts at row 1, column 0, so the title written into row 0 is kept.
            Me.UltraGridExcelExporter1.Export(Me.grdStavke, MyWSheet, 1, 0)

            MyWBook.Save(sFileName)

            Cursor.Current = Cursors.Default
            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & sFileName & vbCrLf & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                Dim _Process As New System.Diagnostics.Process()
                ' FileName is the workbook path itself, so opening it depends on the shell's file
                ' association for .xls files.
                _Process.StartInfo.Arguments = """" & sFileName & """ /e"
                _Process.StartInfo.FileName = sFileName
                _Process.Start()
            End If
        Catch ex As Exception
            ' Any failure, including a failed save, ends here as an information box, and no file
            ' is opened.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' The guards run in this order: closed year (with message), locked document, m_mode, then edit
    ''' rights. Any failure exits before the database call.
    ''' </summary>
    Private Sub btnRecalculate_PRICES_Click(sender As Object, e As EventArgs) Handles btnRecalculate_PRICES.Click
        Try
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If

            If IsDodumentLocked(m_DODUMENT) Then Exit Sub

            ' Only m_mode 2 proceeds; every other mode exits silently.
            If m_mode <> 2 Then
                Exit Sub
            End If

            If Not CanEdit_RM_Document(m_DODUMENT, True) Then Exit Sub

            Dim MyFilter As New BASE_FILTER
            MyFilter.ID = m_DODUMENT.DOC_ZAGLAVLJE_ID

            Dim DAL As New DAL_DB_SKLADISTA(G_ConString)
            ' The recalculation is keyed only by the header ID, so RefreshData must follow to
            ' reload the recalculated values into the form.
            DAL.RM_SKL_RECALC_NC_BY_ID(MyFilter)

            RefreshData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListStrojevi_Click(sender As Object, e As EventArgs) Handles btnListStrojevi.Click
        Try
            Dim frmPop As New frm_ITEM_LIST(True, ITEM_LIST_OPTION.MACHINES, False, 800, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If frmPop.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only a positive CHOSED_ID changes the document; OK with no valid choice leaves
                ' the machine as it was.
                If frmPop.CHOSED_ID > 0 Then
                    m_DODUMENT.STROJ_ID = frmPop.CHOSED_ID
                    m_DODUMENT.STROJ = frmPop.CHOSED_NAME
                    Me.lblStroj.Text = m_DODUMENT.STROJ
                End If
            End If
            frmPop.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnIzvozSwing_Click(sender As Object, e As EventArgs) Handles btnIzvozSwing.Click
        Try
            Dim ERR_MESS As String = ""
            ERR_MESS = SWING_EXPORT_ROBNI_DOCUMENT(m_DODUMENT.DOC_ZAGLAVLJE_ID)
            ' An empty return string means success and marks the form as changed; any other text
            ' is shown as the error.
            If ERR_MESS = "" Then
                Me.ISChanged = True
            Else
                MessageBox.Show(ERR_MESS, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnArticleList_TOUCH_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnArticleList_TOUCH.Click
        Try
            Me.OpenArticalList_TOUCH(5)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This runs on the worker thread. For each row of m_DT it looks up the article by code and
    ''' works out price and line amount, then marshals the row insert to the UI thread.
    ''' </summary>
    Private Sub bwImportExcel_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwImportExcel.DoWork
        Try
            Dim i As Integer
            Dim KOLICINA As Double
            Dim ARTICAL_CODE As String
            Dim CIJENA As Double
            Dim IZNOS_STAVKA As Double

            ' Progress reporting has to be enabled before ReportProgress is first called below, or
            ' that call throws.
            bwImportExcel.WorkerReportsProgress = True

            For i = 0 To Me.m_DT.Rows.Count - 1
                ' Cancellation is checked once per row. Rows already added stay in m_ds_Stavke.
                If bwImportExcel.CancellationPending Then
                    Exit For
                End If

                Try
                    Dim CURR_ARTICAL As FIN_Artical = Nothing
                    KOLICINA = GetValue(m_DT.Rows(i), "KOLICINA")
                    ARTICAL_CODE = GetStringValue(m_DT.Rows(i), "SIFRA")

                    ' An empty code leaves CURR_ARTICAL as Nothing, so the row ends in the
                    ' not-found message with an empty code.
                    If ARTICAL_CODE <> "" Then
                        CURR_ARTICAL = GetArtical(0, ARTICAL_CODE, "", 0, False, 1)
                    End If

                    IZNOS_STAVKA = GetValue(m_DT.Rows(i), "NAB_STAVKA_IZNOS")
                    CIJENA = GetValue(m_DT.Rows(i), "NAB_CIJENA")

                    ' A nonzero amount and quantity give the unit price, e.g. amount 100 and
                    ' quantity 4 give 25. Otherwise the amount is derived from the price, e.g.
                    ' price 12.5 and quantity 4 give 50, and quantity 0 gives 0.
                    If IZNOS_STAVKA <> 0 And KOLICINA <> 0 Then
                        CIJENA = IZNOS_STAVKA / KOLICINA
                    Else
                        IZNOS_STAVKA = CIJENA * KOLICINA
                    End If

                    ' Invoke blocks the worker until the UI thread has run this delegate, so rows
                    ' are added in file order and a not-found message box pauses the import.
                    Me.Invoke(New MethodInvoker(Sub()
                    If Not CURR_ARTICAL Is Nothing Then
                        Dim NEW_ROW As DataRow = m_ds_Stavke.Rows.Add
                        NEW_ROW("ID") = 0
                        NEW_ROW("NAZIV") = CURR_ARTICAL.NAZIV
                        NEW_ROW("OPIS") = CURR_ARTICAL.NAZIV
                        NEW_ROW("ARTIKAL_ID") = CURR_ARTICAL.ArticleID
                        NEW_ROW("CODE") = CURR_ARTICAL.SIFRA
                        NEW_ROW("ART_BAR_KOD") = CURR_ARTICAL.BAR_KOD
                        NEW_ROW("QUANTITY") = KOLICINA
                        NEW_ROW("RABAT") = 0
                        NEW_ROW("JED_MJERE") = CURR_ARTICAL.MJERA

                        NEW_ROW("PRICE") = CIJENA
                        NEW_ROW("PRICE_RABAT") = CIJENA
                        NEW_ROW("PRICE_ZAV") = 0
                        NEW_ROW("PRICE_TOT") = CIJENA

                        NEW_ROW("PRICE_JED_PRODAJNI") = CURR_ARTICAL.PRICE
                        NEW_ROW("PRICE_JED_PRODAJNI_MPC") = CURR_ARTICAL.MPC
                        ' The margin percent is selling price over cost, times 100, minus 100;
                        ' e.g. PRICE_JED_PRODAJNI 30 and PRICE_TOT 25 give 20.
                        NEW_ROW("MARZA") = (NEW_ROW("PRICE_JED_PRODAJNI") / NEW_ROW("PRICE_TOT")) * 100 - 100
                        NEW_ROW("PAKIRANJE") = CURR_ARTICAL.ART_PAKIRANJE
                        ' The package count is quantity over package size, e.g. 24 / 6 = 4.
                        NEW_ROW("PAK_NUM") = NEW_ROW("QUANTITY") / NEW_ROW("PAKIRANJE")

                        'TAX
                        Dim CURR_PDV_IZNOS As Double = CURR_ARTICAL.TAX_value
                        Dim CURR_PNP_IZNOS As Double = CURR_ARTICAL.TAX_PNP_VALUE
                        Dim CURR_TAX_ID As Integer = CURR_ARTICAL.TAXES_ID

                        NEW_ROW("PDV") = CURR_PDV_IZNOS
                        NEW_ROW("PNP") = CURR_PNP_IZNOS
                        NEW_ROW("PDV_ID") = CURR_TAX_ID

                        Dim PP_IZNOS As Double = CURR_ARTICAL.PP_IZNOS
                        NEW_ROW("PP") = PP_IZNOS
                        Dim PN_IZNOS As Double = CURR_ARTICAL.POVRATNA_NAKNADA
                        NEW_ROW("PN") = PN_IZNOS

                        ' TOTAL takes the amount chosen above. TOTAL_ZAV comes out 0, because
                        ' PRICE_ZAV was set to 0.
                        NEW_ROW("TOTAL") = IZNOS_STAVKA
                        NEW_ROW("TOTAL_ZAV") = NEW_ROW("PRICE_ZAV") * NEW_ROW("QUANTITY")
                        NEW_ROW("TOTAL_MPC") = NEW_ROW("PRICE_JED_PRODAJNI_MPC") * NEW_ROW("QUANTITY")
                        NEW_ROW("TOTAL_VPC") = NEW_ROW("PRICE_JED_PRODAJNI") * NEW_ROW("QUANTITY")
                        NEW_ROW("MARZA_IZNOS") = (NEW_ROW("PRICE_JED_PRODAJNI") - NEW_ROW("PRICE_TOT")) * NEW_ROW("QUANTITY")
                        ' Tax total is retail total minus wholesale total minus the return fee on
                        ' the quantity; e.g. MPC 12.5, VPC 10, quantity 2 and PN 0.1 give 25 - 20
                        ' - 0.2 = 4.8.
                        NEW_ROW("TOTAL_PDV") = (NEW_ROW("TOTAL_MPC") - NEW_ROW("TOTAL_VPC")) - (NEW_ROW("QUANTITY") * PN_IZNOS)

                        NEW_ROW("DELETED") = False
                        NEW_ROW("DELETE") = "BRIŠI"

                        NEW_ROW("ART_IS_KOMISIJA") = CURR_ARTICAL.IS_KOMISIJA
                    Else
                        MessageBox.Show("Artikal sa šifrom: '" & ARTICAL_CODE & "' nije pronađen u sustavu!'?", "INFO", MessageBoxButtons.OK)
                    End If
                    End Sub))
                Catch ex As Exception
                    ' A failure on one row is shown on the UI thread and the loop goes on with the
                    ' next row.
                    Me.Invoke(New MethodInvoker(Sub() Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)))
                End Try

                ' The percentage is always 0. The row index travels in UserState, and
                ' ProgressChanged reads it.
                bwImportExcel.ReportProgress(0, i)
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This runs on the UI thread after DoWork ends or is cancelled. The grid is committed and
    ''' totals recalculated only while the progress form is not yet disposed; the row-count caption
    ''' is updated in either case.
    ''' </summary>
    Private Sub bwImportExcel_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwImportExcel.RunWorkerCompleted
        Try
            If Not Me._FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()

                Me.grdStavke.Rows.AddRowModifiedByUser = True

                ' Pending grid edits are pushed to the data source first, so
                ' Recalculate_Document_Data sees the imported rows.
                Me.grdStavke.UpdateData()
                Recalculate_Document_Data()
                Me.grdStavke.Focus()
            End If

            Me.grdStavke.Text = "Broj stavki u listi: " & Me.grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRaspolozivost_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRaspolozivost.Click
        Try
            Dim CAN_EDIT As Boolean

            If grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No Then
                CAN_EDIT = False
            Else
                CAN_EDIT = True
            End If

            ' The form's date and the current item table are copied onto m_DODUMENT before it is
            ' handed to the availability form. A date equal to Date.MinValue is replaced with the
            ' current time.
            m_DODUMENT.DATE_DOCUMENT = CDate(Me.dtDateDocument.Value)
            m_DODUMENT.dtImputStavke = m_ds_Stavke
            If m_DODUMENT.DATE_DOCUMENT.Equals(Date.MinValue) Then
                m_DODUMENT.DATE_DOCUMENT = Now
            End If


            Dim frm As New frm_WO_Raspolozivost(False, Nothing, Nothing, m_DODUMENT, Nothing, Nothing)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub bwImportExcel_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwImportExcel.ProgressChanged
        Try
            ' Progress events can arrive after the progress form was closed or never created, so
            ' both checks guard SetProgres. Errors here are ignored so the import is not
            ' interrupted.
            If Not (Me._FRM_PROGRESS Is Nothing) Then
                If Not Me._FRM_PROGRESS.IsDisposed Then
                    Me._FRM_PROGRESS.SetProgres(CInt(e.UserState), 0)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
