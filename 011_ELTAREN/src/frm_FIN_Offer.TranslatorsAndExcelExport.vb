' Event handlers on the offer form that act on the shared offer state (m_Offer, m_mode). They pick
' a user name or an item description and append it to one of the two note boxes, export the item
' grid to an .xls workbook, print-preview the offer report, and open the linked detail record. The
' pickers and the Excel export run in any mode, but the print preview runs only in edit mode. Each
' handler catches its own exceptions and shows the message.
Imports Infragistics.Shared
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.ComponentModel
Imports Microsoft.Reporting.WinForms
Imports DRATATO

Partial Public Class frm_FIN_Offer
    Inherits System.Windows.Forms.Form

    Private Sub btnListPrevoditelji_Click(sender As System.Object, e As System.EventArgs) Handles btnListPrevoditelji.Click
        Try
            'ignore ako je EDIT MODE
            If m_mode = DataAction.DataActionEdit Then Exit Sub

            Dim myDate As Date = Now

            ' The picker gets the current time. On OK, its CHOSED_NAME is read before the form is
            ' disposed.
            Dim frm As New frm_PROJ_USER_LOADS(True, myDate)

            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The name goes on a new line, and the Trim that follows removes the leading
                ' newline when the note was empty: "" becomes vbNewLine & "Ana", which becomes
                ' "Ana".
                txtNapomena_INTERNA.Text = txtNapomena_INTERNA.Text + vbNewLine + frm.CHOSED_NAME
                txtNapomena_INTERNA.Text = txtNapomena_INTERNA.Text.Trim
            End If

            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExcel.Click
        Try
            ' Users without export rights get no dialog and no message.
            If G_Korisnik_Logged.CanExportToExcell = False Then Exit Sub

            Dim SelDialog As New SaveFileDialog()
            SelDialog.DefaultExt = ".xls"
            SelDialog.Filter = "xls Files|*.xls"

            Dim fileName As String

            If SelDialog.ShowDialog = DialogResult.OK Then
                fileName = SelDialog.FileName
            Else
                Exit Sub
            End If

            Dim workBk As New Infragistics.Documents.Excel.Workbook
            Dim sheet = workBk.Worksheets.Add("Stavke")
            sheet.Rows(0).Cells(0).CellFormat.Font.Color = Drawing.Color.DarkBlue
            sheet.Rows(0).Cells(0).CellFormat.Font.Height = 300
            ' Row 0 holds the title with the offer label. The grid is exported starting at row 1,
            ' column 0, so the title is not overwritten.
            sheet.Rows(0).Cells(0).Value = "Ponuda: " & m_Offer.OFFER_LABEL

            UltraGridExcelExporter1.Export(grdStavke, sheet, 1, 0)

            workBk.Save(fileName)

            Cursor.Current = Cursors.Default

            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & fileName & vbNewLine & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                Dim myProcess As New System.Diagnostics.Process()
                ' The .xls path itself is started, so the shell opens it with whatever program is
                ' registered for that extension. The quoted path and /e are passed as arguments.
                myProcess.StartInfo.Arguments = """" & fileName & """ /e"
                myProcess.StartInfo.FileName = fileName
                myProcess.Start()

            End If


        Catch ex As Exception
            ' The cursor is reset here as well, so a failed save or export does not leave it
            ' changed.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnPrintPreviewEUR_Click(sender As System.Object, e As System.EventArgs) Handles btnPrintPreviewEUR_ENG.Click
        Try
            ' Print preview works only in edit mode, the reverse of the other handlers here.
            If m_mode = DataAction.DataActionEdit Then
                m_frmRep = New frm_Report()
                ' When the base currency is not EUR, the report is built with flags (True, False);
                ' when it is EUR, with (False, True). In both cases the dialog opens only if
                ' building succeeded, and the background worker starts after the dialog closes.
                If Not G_Postavke_DB.BASE_VALUTA_ISO = "EUR" Then
                    If m_frmRep.FIN_ISPIS_Ponuda(m_frmRep.rptViewer.LocalReport, m_Offer, True, False) Then
                        m_frmRep.ShowDialog()
                        bwFileSave = New BackgroundWorker()
                        bwFileSave.RunWorkerAsync()
                    End If
                Else
                    If m_frmRep.FIN_ISPIS_Ponuda(m_frmRep.rptViewer.LocalReport, m_Offer, False, True) Then
                        m_frmRep.ShowDialog()
                        bwFileSave = New BackgroundWorker()
                        bwFileSave.RunWorkerAsync()
                    End If
                End If

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListDescriptions_Click(sender As System.Object, e As System.EventArgs) Handles btnListDescriptions.Click
        Try
            ' Outside edit mode the list opens as a picker. A description is appended only when
            ' CHOSED_ID is above 0, and it is trimmed in the same way as the internal note. In
            ' edit mode the list opens with False as its first argument and its result is ignored.
            If Not m_mode = DataAction.DataActionEdit Then
                'ucitaj listu Items koji se primjenjuju za odredjeni Note
                Dim frm As New frm_ITEM_LIST(True, 15, True, 850, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If frm.CHOSED_ID > 0 Then
                        txtNapomena.Text = txtNapomena.Text + vbNewLine + frm.CHOSED_OPIS
                        txtNapomena.Text = txtNapomena.Text.Trim

                    End If
                End If
                frm.Dispose()
            Else
                Dim frm As New frm_ITEM_LIST(False, 15, True, 850, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)

                frm.ShowDialog()
                frm.Dispose()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblUpit_Click(sender As System.Object, e As System.EventArgs) Handles lblUpit.Click
        Try
            ' Guid.Empty means no linked record, so nothing is opened.
            If Not m_Offer.UPIT_ID.Equals(Guid.Empty) Then
                ShowNoteDetail(m_Offer.UPIT_ID)

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
