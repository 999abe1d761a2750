' Drives the seller-order form's item grid. It exports the grid to an Excel workbook under a title
' row, and opens a POS print dialog for the order. In view mode with the operations database
' setting on, it also shows status icons on grid rows and opens an item detail dialog on
' double-click. Both the icons and the detail lookup take the row's "ID" value and match it
' against m_SellerOrder.dtSN_SOA, so that table must be loaded for the statuses to appear.
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Partial Public Class frm_FIN_SellerOrder
    Inherits System.Windows.Forms.Form

    '0 - add
    '1 - edit
    '2 - view

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Try
            ' Users without export permission get no message; the handler just returns.
            If Not G_Korisnik_Logged.CanExportToExcell Then
                Exit Sub
            End If

            Dim sfd As SaveFileDialog = New SaveFileDialog
            Dim sFileName As String
            With sfd
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With
            ' Cancelling the save dialog aborts before any workbook is built.
            If sfd.ShowDialog = DialogResult.OK Then
                sFileName = sfd.FileName
            Else
                Exit Sub
            End If

            Dim wb As New Infragistics.Documents.Excel.Workbook
            Dim ws As Infragistics.Documents.Excel.Worksheet

            ws = wb.Worksheets.Add("Stavke")
            ' Row 0 holds a large dark-blue title with the order label, which is why the grid
            ' export below starts at row 1, column 0.
            ws.Rows(0).Cells(0).CellFormat.Font.Color = Drawing.Color.DarkBlue
            ws.Rows(0).Cells(0).CellFormat.Font.Height = 300
            ws.Rows(0).Cells(0).Value = "Nalog: " + m_SellerOrder.SO_LABELA
            UltraGridExcelExporter1.Export(grdStavke, ws, 1, 0)

            wb.Save(sFileName)

            Windows.Forms.Cursor.Current = Cursors.Default

            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & sFileName & vbCrLf & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim myProcess As New Process
                ' The process is started on the saved file itself, so the shell opens it with
                ' whatever program is associated with .xls; the quoted path and /e go to that
                ' program as arguments.
                myProcess.StartInfo.Arguments = """" & sFileName & """ /e"
                myProcess.StartInfo.FileName = sFileName
                myProcess.Start()
            End If


        Catch ex As Exception
            ' Any failure in the dialog, export or save resets the cursor and is shown as an
            ' information message, not rethrown.
            Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub btnPrint_POS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint_POS.Click
        Try
            Dim _frm_Print_Pos As frm_PUBLIC_print_POS
            _frm_Print_Pos = New frm_PUBLIC_print_POS("ISPIS PRODAJNOG NALOGA KUPCA", -1)

            ' The print form gets the PLN activity and the current order before it is shown
            ' modally.
            _frm_Print_Pos.SetPrintOptions(STAVKA_AKTIVNOST.PLN, m_SellerOrder)

            _frm_Print_Pos.ShowDialog()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdStavke.DoubleClick
        Try
            ' Double-click does nothing unless the form is in view mode and operations are
            ' enabled; And evaluates both operands.
            If Not (m_mode = FORM_MODS.VIEW And G_Postavke_DB.SER_HAVE_OPERACIJE) Then
                Exit Sub
            End If
            Dim iSN_SOA_ID As Integer = GetValue(grdStavke.ActiveRow, "ID")
            ' Rows without a positive ID are ignored, so no lookup is made for them.
            If iSN_SOA_ID <= 0 Then
                Exit Sub
            End If

            Dim _DalFinance As New DAL_DB_FINANCE(G_ConString)
            Dim _SER_ORDER_ARTICAL_DETAIL = _DalFinance.SELLERORDERARTICAL_GetByID_SN(iSN_SOA_ID)
            Dim _frm_FIN_SellerOrder_StavkaNalogDetail As New frm_FIN_SellerOrder_StavkaNalogDetail
            ' The inner Finally disposes the detail form even if loading or showing it throws; the
            ' outer Catch then reports the error.
            Try
                _frm_FIN_SellerOrder_StavkaNalogDetail.LoadData(_SER_ORDER_ARTICAL_DETAIL)

                _frm_FIN_SellerOrder_StavkaNalogDetail.ShowDialog()
                ' The order is refreshed and reloaded only when the detail dialog reports a
                ' change.
                If _frm_FIN_SellerOrder_StavkaNalogDetail.ISChanged = True Then
                    m_SellerOrder.Refresh()
                    Me.LoadData(m_SellerOrder)
                End If
            Finally
                _frm_FIN_SellerOrder_StavkaNalogDetail.Dispose()
            End Try
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdStavke.InitializeRow
        Try
            ' Icons are set only in view mode with operations enabled and at least one SN_SOA row;
            ' otherwise the StatusIco cell is left as it was.
            If Not (m_mode = FORM_MODS.VIEW And G_Postavke_DB.SER_HAVE_OPERACIJE And m_SellerOrder.dtSN_SOA.Rows.Count > 0) Then
                Exit Sub
            End If
            Dim iSN_SOA_ID As Integer = GetValue(e.Row, "ID")
            Dim iStatus As Integer = Is_sn_StatusFinished(iSN_SOA_ID)
            ' A status of 0 (no matching row) leaves the icon unset, and the empty Catch keeps one
            ' bad row from interrupting the grid.
            If iStatus = 1 Then
                e.Row.Cells("StatusIco").Value = My.Resources.LGH_GREEN
            ElseIf iStatus = -1 Then
                e.Row.Cells("StatusIco").Value = My.Resources.LGH_RED
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Scans dtSN_SOA for the first row whose SN_SOA_ID equals the argument and returns 1 if its
    ''' SNS_IS_FINAL is true, -1 if false, and 0 if nothing matches or an error occurs; e.g. ID 42
    ''' on a row with SNS_IS_FINAL false gives -1.
    ''' </summary>
    Public Function Is_sn_StatusFinished(ByVal iSOA_ID As Integer) As Integer
        'Status 1 - FINISHED
        'Status -1 - NOT FINISHED

        Dim _IsFinihed As Integer = 0
        Try
            Dim i As Integer
            Dim bIS_F As Boolean
            Dim iSN_SOA_ID As Integer
            For i = 0 To m_SellerOrder.dtSN_SOA.Rows.Count - 1
                iSN_SOA_ID = GetValue(m_SellerOrder.dtSN_SOA.Rows.Item(i), "SN_SOA_ID")
                If iSOA_ID = iSN_SOA_ID Then
                    bIS_F = GetValue(m_SellerOrder.dtSN_SOA.Rows.Item(i), "SNS_IS_FINAL")
                    If bIS_F Then
                        _IsFinihed = 1
                    Else
                        _IsFinihed = -1
                    End If
                    ' Only the first matching row counts; any later duplicates are never read.
                    Exit For
                End If
            Next

        Catch ex As Exception

        End Try
        Return _IsFinihed
    End Function
End Class
