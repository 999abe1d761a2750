' Event handlers for the service-operation form that open pickers and lists, copy the results back
' into m_OPERACIJA and the form's controls, print the operation work sheet, import articles into
' the item grid and export that grid to Excel. Most handlers fill a BASE_FILTER or constructor
' arguments from m_OPERACIJA, show a modal form, and read its CHOSED_ID, CHOSED_NAME or result
' table only after DialogResult.OK. When m_mode is 2, the drawing click does nothing and the list
' button opens a list whose result is not read. Each handler catches its own exceptions: some show
' the message, others ignore the error.
Imports DRATATO

Partial Class frm_SER_OPERACIJA
    Inherits System.Windows.Forms.Form

#Region "Private - variables"

#End Region

#Region "Private - functions"

    ''' <summary>
    ''' Lets the user pick the operation this one follows; the filter passes the work order ID and
    ''' label plus this operation's own ID to the list form.
    ''' </summary>
    Private Sub btnListOperacije_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListOperacije.Click
        Try

            Dim frmbf As New BASE_FILTER

            frmbf.SERVISNI_NALOG_ID = m_OPERACIJA.SN_ID
            frmbf.SERVISNI_NALOG = m_OPERACIJA.SN_LABEL

            frmbf.ID = m_OPERACIJA.ID

            Dim frm As New frm_SER_OperacijeList(frmbf, True, False)


            If (frm.ShowDialog()) = Windows.Forms.DialogResult.OK Then
                ' A CHOSED_ID of zero or less is ignored, so pressing OK without a selection keeps
                ' the previous link and label.
                If frm.CHOSED_ID > 0 Then
                    lblParentOperacija.Text = frm.CHOSED_NAME
                    m_OPERACIJA.ACTIV_AFTER_SNO_ID = frm.CHOSED_ID
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblParentOperacija_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblParentOperacija.Click
        Try
            ' Opens the preceding operation, but only when it has a positive ID.
            ' Errors are ignored here.
            If m_OPERACIJA.ACTIV_AFTER_SNO_ID > 0 Then
                ShowOperacijaDetail(m_OPERACIJA.ACTIV_AFTER_SNO_ID)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblNalog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNalog.Click
        Try
            ' The work order opens only when SN_ID is positive and the user is not restricted; And
            ' evaluates both operands, unlike AndAlso.
            If m_OPERACIJA.SN_ID > 0 And Not G_Postavke_LOCAL.IS_RESTRECTED_USER Then
                ShowServisniNalogDetail(m_OPERACIJA.SN_ID)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnJournals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJournals.Click
        Try
            ' The journal list is filtered by this operation's ID and label; its result is not
            ' read.
            Dim frmF As New BASE_FILTER
            frmF.OPERACIJA_ID = m_OPERACIJA.ID
            frmF.OPER_TEH = m_OPERACIJA.LABEL

            Dim frm As New frm_SER_JOURNAL_Lista(frmF)
            frm.ShowDialog()
            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListStrojevi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListStrojevi.Click
        Try
            ' Opens the item list with the operation's TEH_ID as the last argument; on a positive
            ' choice the machine ID, name and label are updated together.
            Dim frm As New frm_ITEM_LIST(True, 13, False, 800, 0, m_OPERACIJA.TEH_ID)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_ID > 0 Then
                    m_OPERACIJA.STROJ_ID = frm.CHOSED_ID
                    m_OPERACIJA.STROJ = frm.CHOSED_NAME

                    lblPlanedStroj.Text = m_OPERACIJA.STROJ
                    ' Both hourly prices are read from the picker grid's active row, so they come
                    ' from the row selected when the dialog closed; this is why Dispose comes only
                    ' after these reads.
                    neSatNABAVA_Stroj.Value = GetValue(frm.grdItems.ActiveRow, "SO_PRICE_SAT_NABAVA")
                    neSatVPC_Stroj.Value = GetValue(frm.grdItems.ActiveRow, "SO_PRICE_SAT_VPC")

                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRadniList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRadniList.Click
        Try
            Dim myfilter As New BASE_FILTER
            myfilter.OPERACIJA_ID = m_OPERACIJA.ID


            Dim frm As New frm_BASE_DB_Get
            ' Runs the report command for this operation; the result is used only when isOK is
            ' set, and ResObj is then cast to a DataTable.
            frm.SetAction(BASE_COMAND_DB.SER_GET_DIRECTOR_REPORT_OPERACIJE, myfilter)
            frm.ShowDialog()


            If frm.isOK Then
                Dim dt As DataTable = CType(frm.ResObj, DataTable)
                ' The barcode column is added to the header table only once, so printing again
                ' reuses it.
                If Not m_OPERACIJA.dtZaglavlje.Columns.Contains("IMG_BARCODE") Then
                    m_OPERACIJA.dtZaglavlje.Columns.Add("IMG_BARCODE")
                End If
                Dim im As String = ""
                ' Needs at least one header row; a blank SNO_LABEL stores an empty string instead
                ' of an image, so the column always has a value.
                Dim s As String = GetStringValue(m_OPERACIJA.dtZaglavlje.Rows(0), "SNO_LABEL")
                If s.Trim <> "" Then
                    im = GetBarCodeImageString(s, 40, 20, False)
                    m_OPERACIJA.dtZaglavlje.Rows(0).Item("IMG_BARCODE") = im
                Else
                    m_OPERACIJA.dtZaglavlje.Rows(0).Item("IMG_BARCODE") = ""
                End If

                ' The setting chooses between previewing the report in the m_frmRep viewer and
                ' printing a standalone LocalReport directly; either path runs only when
                ' FIN_ISPIS_RadniList_OPERACIJA returns True.
                If G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT Then
                    m_frmRep = New frm_Report
                    If m_frmRep.FIN_ISPIS_RadniList_OPERACIJA(m_frmRep.rptViewer.LocalReport, m_OPERACIJA, M_NALOG, dt) Then
                        m_frmRep.ShowDialog()
                    End If
                Else
                    Dim rpt As New Microsoft.Reporting.WinForms.LocalReport
                    Dim frmrep As New frm_Report()
                    If frmrep.FIN_ISPIS_RadniList_OPERACIJA(rpt, m_OPERACIJA, M_NALOG, dt) Then
                        Dim pdoc As New BASE_PrintReport
                        pdoc.PrintReport(rpt, 1)
                    End If
                End If
            End If



        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    ''' <summary>
    ''' Handles both click and double-click; the current image goes to the editor, and on OK the
    ''' picture box is cleared when m_IS_EMPTY is set or gets M_BMP otherwise. Errors are ignored.
    ''' </summary>
    Private Sub pbOperacijaDrow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbOperacijaDrow.Click, pbOperacijaDrow.DoubleClick
        Try
            If m_mode = 2 Then Exit Sub

            Dim img As Image = pbOperacijaDrow.Image
            Dim frm As New frm_ALATI_PictureEdit_DB(img)
            If (frm.ShowDialog()) = Windows.Forms.DialogResult.OK Then
                If frm.m_IS_EMPTY Then
                    pbOperacijaDrow.Image = Nothing
                Else
                    pbOperacijaDrow.Image = frm.M_BMP
                End If
            End If
            frm.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnListRadnje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListRadnje.Click
        Try
            If m_mode <> 2 Then
                Dim frm As New frm_ITEM_LIST(True, 51, True, 850, 0, 0)
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If frm.CHOSED_ID > 0 Then
                        ' The chosen description is appended on a new line and the result trimmed,
                        ' so with an empty box adding "A" gives vbCrLf & "A", which trims to "A"
                        ' with no leading line break.
                        txtOpis.Text = txtOpis.Text & vbCrLf & frm.CHOSED_OPIS
                        txtOpis.Text = txtOpis.Text.Trim
                    End If
                End If
                frm.Dispose()
            Else
                ' With m_mode 2 a different list is shown only for viewing; its choice is not
                ' read.
                Dim frm As New frm_ITEM_LIST(False, 15, True, 850, 0, 0)
                frm.ShowDialog()
                frm.Dispose()

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnAutoImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAutoImport.Click
        ' Frm is declared outside Try so the Finally block can dispose it whether the dialog
        ' succeeds, is cancelled or throws.
        Dim Frm As frm_ITEM_GRID_UVOZ = Nothing
        Try
            Frm = New frm_ITEM_GRID_UVOZ(55, True, False, False, False)
            If Frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim kol As Double
                Dim art As Integer
                ' Each imported row with a positive ART_ID is added with the absolute quantity, so
                ' a QUANTITY of -3 adds 3; rows with ART_ID 0 are skipped.
                For i As Integer = 0 To Frm.m_dtRes.Rows.Count - 1
                    art = CType(GetValue(Frm.m_dtRes.Rows(i), "ART_ID"), Integer)
                    kol = CType(GetValue(Frm.m_dtRes.Rows(i), "QUANTITY"), Double)
                    If art > 0 Then
                        AddArticleToGrid(art, Math.Abs(kol))
                    End If
                Next
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        Finally
            If Frm IsNot Nothing Then Frm.Dispose()
        End Try
    End Sub

    Private Sub btnExportExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        Try
            ' Users without export permission get no message; the handler simply returns.
            If Not G_Korisnik_Logged.CanExportToExcell Then Exit Sub

            Dim vFileName As String
            Dim saveFileDialog As New SaveFileDialog()
            With saveFileDialog
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            ' Cancelling the save dialog ends the export before any workbook is built.
            If (saveFileDialog.ShowDialog.Equals(Windows.Forms.DialogResult.OK)) Then
                vFileName = saveFileDialog.FileName
            Else
                Exit Sub
            End If


            Dim wb As Infragistics.Documents.Excel.Workbook = New Infragistics.Documents.Excel.Workbook()

            ' Add a worksheet.
            Dim worksheet As Infragistics.Documents.Excel.Worksheet = wb.Worksheets.Add("UVOZ")


            ' The whole item grid is written into the single "UVOZ" sheet starting at row 0,
            ' column 0, and the workbook is saved to the chosen file name.
            UltraGridExcelExporter1.Export(grdStavke, worksheet, 0, 0)

            wb.Save(vFileName)

            Cursor.Current = Cursors.Default
            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & vFileName & vbCrLf & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim proc As New System.Diagnostics.Process()
                ' The file is started with its own path as FileName, so it opens through the
                ' program associated with .xls; the quoted path and "/e" are passed as arguments.
                proc.StartInfo.Arguments = """" & vFileName & """" & " " & "/e"
                proc.StartInfo.FileName = vFileName
                proc.Start()
            End If
        Catch ex As Exception
            ' The cursor is reset on failure as well, and the error is shown as an information
            ' message.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub cbDodatneSifre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDodatneSifre.CheckedChanged
        ' Re-runs the grid layout handler with Nothing for sender and e whenever the extra-codes
        ' box changes, so that handler must not depend on either argument.
        grdStavke_InitializeLayout(Nothing, Nothing)
    End Sub

    Private Sub btnDokumentiArtikal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDokumentiArtikal.Click
        Try
            ' Runs only for a positive norm article ID; a blank article documents path gives a
            ' message, and an empty document path from the article does nothing.
            If m_OPERACIJA.SN_NORM_ARTIKAL_ID > 0 Then
                If G_Postavke_DB.FIN_ARTICALS_PATH.Trim <> "" Then
                    Dim myArt As New FIN_Artical(m_OPERACIJA.SN_NORM_ARTIKAL_ID)
                    Dim spath As String = myArt.GetDocumentPath
                    If spath <> "" Then
                        Dim frm As New frm_Base_DocumentLista(spath)
                        frm.ShowDialog()
                        frm.Dispose()
                        ' CheckFiles runs again after the document list closes, so the form
                        ' reflects documents added or removed there.
                        CheckFiles()
                    End If
                Else
                    MessageBox.Show("Nije postavljena staza za spremanje dokumenata za artikle.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message,
                                SetControlStatic("Greška", "BASE_ERROR"),
                                System.Windows.Forms.MessageBoxButtons.OK,
                                System.Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

#End Region


End Class
