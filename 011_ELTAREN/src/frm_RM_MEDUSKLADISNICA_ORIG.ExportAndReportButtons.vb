' Handles the buttons and the link label of an inter-warehouse transfer document form. They export
' the item grid to an Excel workbook, pick or open a linked service order, print quantities, pass
' the document to an external export routine, and show stock availability. Most handlers read or
' update the shared m_DODUMENT object. Every handler except the label click runs inside a Try
' block and reports any exception in a message box.
Imports System.IO
Imports Microsoft.Reporting.WinForms
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.mod_Global
Imports DRATATO


Partial Public Class frm_RM_MEDUSKLADISNICA_ORIG
    Inherits System.Windows.Forms.Form


    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnExcel.Click

        Try
            ' When the logged-in user lacks export permission, the handler returns silently with
            ' no message.
            If Not mod_Global.G_Korisnik_Logged.CanExportToExcell() Then Return

            Dim FILE_DIALOG As New SaveFileDialog
            With FILE_DIALOG
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            Dim RES As DialogResult = FILE_DIALOG.ShowDialog()
            Dim FILE_NAME As String

            If RES = Windows.Forms.DialogResult.OK Then
                FILE_NAME = FILE_DIALOG.FileName
            Else
                ' Cancelling the save dialog ends the handler before any workbook is built.
                Return
            End If

            Dim WORKBOOK As Infragistics.Documents.Excel.Workbook = New Infragistics.Documents.Excel.Workbook()
            Dim WORKSHEET As Infragistics.Documents.Excel.Worksheet = WORKBOOK.Worksheets.Add("Stavke")

            WORKSHEET.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            WORKSHEET.Rows(0).Cells(0).CellFormat.Font.Height = 300
            ' Row 0 holds a title built from the document header label, and the grid export below
            ' starts at row 1, column 0, so the title is not overwritten.
            WORKSHEET.Rows(0).Cells(0).Value = "Međuskladišnica: " & m_DODUMENT.DOC_ZAGLAVLJE_LABEL

            Me.UltraGridExcelExporter1.Export(Me.grdStavke, WORKSHEET, 1, 0)


            WORKBOOK.Save(FILE_NAME)
            Cursor.Current = Cursors.Default

            Dim result As DialogResult = MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine _
                                                         & FILE_NAME & vbNewLine & "Želite li otvoriti dokument?", "Info", _
                                                         MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If result = Windows.Forms.DialogResult.Yes Then
                Dim MY_PROC As Process = New Process()
                ' The file name is wrapped in quote characters (Chr(34)) so a path containing
                ' spaces stays one argument alongside the /e switch.
                MY_PROC.StartInfo.Arguments = Chr(34) & FILE_NAME & Chr(34) & " /e"
                MY_PROC.StartInfo.FileName = FILE_NAME
                MY_PROC.Start()
            End If

        Catch ex As System.Exception
            ' The cursor is reset on failure as well, before the exception text is shown.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

    End Sub


    Private Sub lblSN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSN.Click
        ' Opens the detail view for whichever service order id is currently stored on the
        ' document.
        mod_Functions.ShowServisniNalogDetail(m_DODUMENT.SERVISNI_NALOG_ID)
    End Sub

    Private Sub btnSNList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSNList.Click
        Try

            ' Without the service module licence, no service order list is ever opened.
            If G_LicenceStruct.IS_Servis_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return
            End If

            ' With user id 0 and an empty user name, the list is not limited to one user, while
            ' payment filtering is on with index 1.
            Dim locFilter As New BASE_FILTER
            locFilter.KorisnikID = 0
            locFilter.Korisnik = ""
            locFilter.IS_PLACANJE = True
            locFilter.PLACANJE_INDEX = 1

            ' Index 0 always uses the BASE list. Index 1 or 3 uses the AUTO list, and so does any
            ' other index when the database operations setting is on. Index 2 does nothing only
            ' when that setting is off.
            If G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 0 Then

                Using frm_SN As New frm_SER_ServisniNalogList_Administration_BASE(locFilter, True, False)

                If frm_SN.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Confirming with no active row leaves the document's service order unchanged.
                    If frm_SN.grdItems.ActiveRow Is Nothing Then
                        Exit Sub
                    Else
                        ' The id on the document and the label text are always updated together,
                        ' so the label matches the stored order.
                        m_DODUMENT.SERVISNI_NALOG_ID = frm_SN.CHOSED_ID
                        Me.lblSN.Text = frm_SN.CHOSED_NAME
                    End If
                End If
                End Using

            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 1 Or G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 3 Or _
                    G_Postavke_DB.SER_HAVE_OPERACIJE = True Then
                Using frm_SN As New frm_SER_ServisniNalogList_Administration_AUTO(locFilter, True, 0, False)
                If frm_SN.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If frm_SN.grdItems.ActiveRow Is Nothing Then
                        Exit Sub
                    Else
                        m_DODUMENT.SERVISNI_NALOG_ID = frm_SN.CHOSED_ID
                        Me.lblSN.Text = frm_SN.CHOSED_NAME
                    End If
                End If
                End Using

            ElseIf G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 2 Then
                ' DO NOTHING

            End If


        Catch ex As System.Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPrintKolicine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnPrintKolicine.Click

        Try

            ' The print button only acts when m_mode is 2. In every other mode it does nothing.
            If m_mode = 2 Then

                Using VIEWER As frm_Report = New frm_Report

                ' The viewer is shown only when the report loads successfully. After it closes,
                ' bwFileSave is replaced by a new BackgroundWorker and started.
                If VIEWER.RM_ISPIS_DOCUMENT(VIEWER.rptViewer.LocalReport, m_DODUMENT, True, True) Then
                    VIEWER.ShowDialog()
                    bwFileSave = New System.ComponentModel.BackgroundWorker()

                    bwFileSave.RunWorkerAsync()
                End If
                End Using

            End If

        Catch ex As System.Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnIzvozSwing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnIzvozSwing.Click

        Try

            Dim ResultString As String

            ResultString = SWING_EXPORT_ROBNI_DOCUMENT(m_DODUMENT.DOC_ZAGLAVLJE_ID)

            ' An empty result string means success and flags the form as changed. Any other text
            ' is shown to the user as the reason.
            If ResultString = "" Then
                ISChanged = True
            Else
                MessageBox.Show(ResultString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If

        Catch ex As System.Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRaspolozivost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnRaspolozivost.Click

        Try

            Dim CAN_EDIT As Boolean = Not grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No

            ' The current date and item table are copied onto the document before the availability
            ' form reads them. An unset date of Date.MinValue is replaced with the current time.
            m_DODUMENT.DATE_DOCUMENT = CDate(Me.dtDateDocument.Value)
            m_DODUMENT.dtImputStavke = m_ds_Stavke
            If m_DODUMENT.DATE_DOCUMENT.Equals(Date.MinValue) Then m_DODUMENT.DATE_DOCUMENT = Now

            Dim FRM_RASPO As New frm_WO_Raspolozivost(False, Nothing, Nothing, m_DODUMENT, Nothing, Nothing)

            FRM_RASPO.ShowDialog()
            ' The form is disposed explicitly once the modal dialog closes.
            FRM_RASPO.Dispose()

        Catch ex As System.Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class
