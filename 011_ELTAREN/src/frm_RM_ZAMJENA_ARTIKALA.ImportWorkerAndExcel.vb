' Backs the item grid of an article-swap document form. It adds an article as a new item row, with
' prices and totals worked out from the article record, and exports the grid to an Excel workbook.
' It also prints reports, starts a price recalculation in the database, and reacts to a background
' worker's progress and completion. Printing and recalculation act only when m_mode is 2. When the
' worker finishes, the grid is bound to oDV and its caption shows the row count.
Imports System
Imports System.ComponentModel
Imports System.IO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Documents.Excel
Imports System.Data.SqlClient

Imports DRATATO

Imports Microsoft.Reporting.WinForms

Partial Public Class frm_RM_ZAMJENA_ARTIKALA
    Inherits System.Windows.Forms.Form

    ' DATA VIEW

    Public Sub AddArticleToGrid(ByVal iID As Integer, ByVal dCount As Double)
        Try
            ' The article is looked up with the document's SKLADISTE_ID, so the stock figure
            ' copied into QUANTITY_SKL comes from that lookup.
            Dim oArtical As New FIN_Artical(iID, m_DODUMENT.SKLADISTE_ID)
            Dim oROW As DataRow
            ' The row is added to the table only after its columns are filled, so an exception
            ' partway leaves no partly filled row in the table.
            oROW = m_ds_Stavke.NewRow()

            oROW("NAZIV") = oArtical.NAZIV
            ' OPIS starts as a copy of the article name.
            oROW("OPIS") = oArtical.NAZIV
            oROW("ARTIKAL_ID") = oArtical.ArticleID
            oROW("CODE") = oArtical.SIFRA

            oROW("QUANTITY") = dCount
            oROW("QUANTITY_SKL") = oArtical.ART_COUNT_ON_SKLADISTE

            ' RABAT starts at 0, so the discounted price computed below equals PRICE when the row
            ' is created.
            oROW("RABAT") = 0
            oROW("JED_MJERE") = oArtical.MJERA
            oROW("PRICE") = oArtical.PRICE_NABAVA

            ' Percentage discount: with PRICE 50 and RABAT 10, PRICE_RABAT = 50 - (50 * 10) / 100
            ' = 45.
            oROW("PRICE_RABAT") = oROW("PRICE") - ((oROW("PRICE") * oROW("RABAT")) / 100)
            oROW("PRICE_ZAV") = 0
            oROW("PRICE_JED_PRODAJNI_MPC") = oArtical.MPC
            ' PRICE_ZAV is 0 here, so PRICE_TOT equals PRICE_RABAT on a new row.
            oROW("PRICE_TOT") = oROW("PRICE_RABAT") + oROW("PRICE_ZAV")
            oROW("PRICE_JED_PRODAJNI") = oArtical.PRICE

            oROW("MARZA") = 0

            ' Line total is unit price times quantity, e.g. 45 * 3 = 135; TOTAL_ZAV comes out 0
            ' because PRICE_ZAV is 0.
            oROW("TOTAL") = oROW("PRICE_TOT") * oROW("QUANTITY")
            oROW("TOTAL_ZAV") = oROW("PRICE_ZAV") * oROW("QUANTITY")

            ' New rows start not deleted, and DELETE holds the text shown in that column.
            oROW("DELETED") = False
            oROW("DELETE") = "BRIŠI"
            m_ds_Stavke.Rows.Add(oROW)

        Catch ex As Exception
            ' Errors are shown, not rethrown, so the caller carries on with no row added.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub ROWS_SELECTED()
        Try
            ' Each call replaces _DT_KOM with a new empty table of two string columns, which drops
            ' anything it held before.
            _DT_KOM = New DataTable()
            _DT_KOM.Columns.Add("ART_ID")
            _DT_KOM.Columns.Add("KOLICINA")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnPrintKolicine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Only mode 2 prints; any other mode does nothing.
            Select Case Me.m_mode
                Case 2
                    Using oREport As New frm_Report()
                    ' The report opens only if preparing it returns True. ShowDialog blocks, so
                    ' the worker starts after the preview is closed, and Using disposes the report
                    ' form afterwards.
                    If oREport.RM_ISPIS_IZDATNICA_SHORT(oREport.rptViewer.LocalReport, m_DODUMENT, True) Then
                        oREport.ShowDialog()
                        bwFileSave = New System.ComponentModel.BackgroundWorker
                        bwFileSave.RunWorkerAsync()
                    End If
                    End Using

            End Select

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ' PRIMANJE EVENTA FROM WORDER
    Private Sub bwWORK_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwWORK.ProgressChanged
        Try
            If _FRM_PROGRESS IsNot Nothing Then
                If Not _FRM_PROGRESS.IsDisposed Then
                    ' The progress value is read from UserState rather than ProgressPercentage, so
                    ' the worker must report an Integer there.
                    _FRM_PROGRESS.SetProgres(CInt(e.UserState), 0)
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub bwWORK_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwWORK.RunWorkerCompleted
        Try


            ' Only while the progress form is still alive is it closed and disposed, the document
            ' totals recalculated and focus moved to the grid.
            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()

                Recalculate_Document_Data()

                Me.ActiveControl = Me.grdStavke
            End If

            ' The grid is rebound even when the progress form was already gone. The caption counts
            ' rows that pass the current filter and are not group-by rows.
            grdStavke.DataSource = oDV
            grdStavke.Text = "Broj stavki u listi: " & grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString


        Catch ex As Exception

        End Try
    End Sub

    ' SETTINGS
    Private Sub btnGridSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGridSettings.Click
        Try
            Dim oFrm As New frm_GRID_SETTINGS(False)
            ' Appearance is reapplied only when the settings dialog returns OK.
            If oFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
                SetDataGridAppearence_STAVKE()
            End If
            oFrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    'Export To Excel

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Try
            ' Users without export permission leave silently.
            If Not G_Korisnik_Logged.CanExportToExcell() Then Exit Sub
            Dim oSFD As New SaveFileDialog
            With oSFD
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            Dim m_EXCEL_FILE_NAME As String = ""
            ' Cancelling the dialog exits before any workbook is built.
            If oSFD.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_EXCEL_FILE_NAME = oSFD.FileName
            Else : Exit Sub
            End If
            'Creating a new workbook 
            Dim m_oWORKBOOK As New Workbook()

            Dim oWORK_SHEET As Worksheet = m_oWORKBOOK.Worksheets.Add("Stavke")
            ' Cell (0,0) holds a title, and the grid export starts at row 1, column 0, so the data
            ' sits below it.
            oWORK_SHEET.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            oWORK_SHEET.Rows(0).Cells(0).CellFormat.Font.Height = 300
            oWORK_SHEET.Rows(0).Cells(0).Value = "Izdatnica: " & m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            ' Exporting data to worksheet 
            Me.UltraGridExcelExporter1.Export(grdStavke, oWORK_SHEET, 1, 0)

            'Saving the Excel workbook
            m_oWORKBOOK.Save(m_EXCEL_FILE_NAME)
            Cursor.Current = Cursors.Default

            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & m_EXCEL_FILE_NAME _
            & vbNewLine & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim oProc As New Process()
                ' The saved file itself is started as the process, with its quoted path and /e as
                ' arguments.
                oProc.StartInfo.Arguments = Chr(34) & m_EXCEL_FILE_NAME & Chr(34) & " /e"
                oProc.StartInfo.FileName = m_EXCEL_FILE_NAME
                Dim bSucess As Boolean = oProc.Start()
            End If


        Catch ex As Exception
            Cursor.Current = Cursors.Default
            ' Any export failure resets the cursor and shows its message as an information box.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub lblTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTitle.Click

    End Sub
    Private Sub bwFileSave_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwFileSave.DoWork

    End Sub

    Private Sub btnRecalculate_PRICES_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRecalculate_PRICES.Click
        Try
            Select Case m_mode
                Case 2
                    ' Recalculation stops if the document fails the edit check.
                    If Not CanEdit_RM_Document(m_DODUMENT, True) Then Exit Sub

                    Dim oFilter As New BASE_FILTER
                    ' Only the document header ID is passed to the recalculation.
                    oFilter.ID = m_DODUMENT.DOC_ZAGLAVLJE_ID

                    Dim oDAL_SKL As New DAL_DB_SKLADISTA(G_ConString)

                    oDAL_SKL.RM_SKL_RECALC_NC_BY_ID(oFilter)
                    ' The form is refreshed after the database call so it shows the recalculated
                    ' values.
                    Me.RefreshData()

            End Select

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPrintPreview_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrintPreview.Click
        Try
            Select Case Me.m_mode
                Case 2
                    Using oREport As New frm_Report()
                    ' Works like the short issue print, with a different report.
                    If oREport.RM_ISPIS_ZAMJENA_ARTIKALA(oREport.rptViewer.LocalReport, m_DODUMENT) Then
                        oREport.ShowDialog()
                        bwFileSave = New System.ComponentModel.BackgroundWorker
                        bwFileSave.RunWorkerAsync()
                    End If
                    End Using

            End Select

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
