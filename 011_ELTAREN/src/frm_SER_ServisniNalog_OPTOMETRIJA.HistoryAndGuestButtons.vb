' Event handlers on the optometry service order form open modal helper dialogs around the current
' order held in m_Nalog, and a background worker writes that order's report to disk as a PDF. Each
' handler guards on licence, user rights, billing state or form mode, shows a dialog, reads its
' public result fields, and disposes it. Item edits and deletions write straight into the
' grdStavke rows or the m_dtDataSource table and set ISChanged. Nothing is removed from the grid:
' rows are only flagged DELETED. Every handler catches its own exceptions and shows the message,
' so no error leaves the form.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Language
Imports DRATATO.mod_IO_Files
Imports System.IO
Partial Public Class frm_SER_ServisniNalog_OPTOMETRIJA
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Loads the item rows recorded for this order through the generic DB fetch dialog and shows
    ''' them in a read-only item grid. The whole action is skipped for order ID 0 and for users
    ''' without the recap-report right.
    ''' </summary>
    Private Sub btnHistory_Click(sender As System.Object, e As System.EventArgs)
        Try
            If m_Nalog.ID = 0 Then Exit Sub
            If G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbCrLf + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim m_filter As New BASE_FILTER
            Dim dt As DataTable
            Dim frm As frm_BASE_DB_Get
            frm = New frm_BASE_DB_Get
            m_filter.SERVISNI_NALOG_ID = m_Nalog.ID
            ' The fetch dialog runs the named action with the filter. Only when isOK is set does
            ' ResObj hold the DataTable; otherwise m_bw_ErrMess carries the error text shown
            ' below.
            frm.SetAction(BASE_DB_Actions.Get_rXX_serv_nalog_Stavke, m_filter)
            frm.ShowDialog()

            If frm.isOK Then
                dt = CType(frm.ResObj, DataTable)

                Dim frm_izvjestaji As New frm_ITEM_GRID(23, dt, False, True, Nothing, True, False, False, False)
                frm_izvjestaji.StartPosition = FormStartPosition.Manual
                ' Places the grid's right edge at the mouse pointer. For example, a pointer at
                ' (900, 300) and a form 600 wide give a location of (300, 300).
                frm_izvjestaji.Location = New Point(Cursor.Position.X - frm_izvjestaji.Width, Cursor.Position.Y)
                frm_izvjestaji.ShowDialog()
                frm_izvjestaji.Dispose()
            Else
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the warehouse issue document for this order, creating one from the order's norms if
    ''' none is linked yet. After a change it reloads the form.
    ''' </summary>
    Private Sub btnIzdatnica_Click(sender As System.Object, e As System.EventArgs)
        Try
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' An order that already has an issue document just shows that document, so a second
            ' issue is never built from this button.
            If m_Nalog.IZDATNICA_ID > 0 Then
                Show_RM_DocumentDetail(m_Nalog.IZDATNICA_ID)
                Exit Sub
            End If
            If G_Postavke_DB.SER_SKLADISTE_ID = 0 Then
                ' Answering No skips the settings dialog but still goes on to open the issue form
                ' below.
                If MessageBox.Show("Nisu postavljene postavke skladišta!" + vbCrLf + "Želite li postaviti potrebne postavke?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim frm_a As New frm_Admin_SYSTEM_SERVIS
                    frm_a.RefreshData()
                    frm_a.ShowDialog()
                    frm_a.Dispose()
                End If

            End If
            Dim frm As frm_RM_IZDATNICA_ORIG
            frm = New frm_RM_IZDATNICA_ORIG
            ' The warehouse ID is read from the global settings only after the optional settings
            ' dialog has closed, so it reflects whatever those settings now hold.
            frm.LoadSN_NORMATIVS(m_Nalog, G_Postavke_DB.SER_SKLADISTE_ID)
            frm.ShowDialog()
            ' RefreshData runs only when the issue form reports a change.
            If frm.ISChanged = True Then RefreshData()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Exports grdStavke to an .xls file chosen by the user, with the order number as a title cell,
    ''' and can then open the file.
    ''' </summary>
    Private Sub btnExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExcel.Click
        Try
            ' Users without the export right get no message; the click is simply ignored.
            If G_Korisnik_Logged.CanExportToExcell = False Then Exit Sub


            Dim frm As New SaveFileDialog
            With frm
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            ' Cancelling the save dialog ends the export before any workbook is built.
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Else
                Exit Sub
            End If

            Dim m_File = frm.FileName


            Dim m_workBook As Infragistics.Documents.Excel.Workbook = New Infragistics.Documents.Excel.Workbook()
            Dim m_Worksheet = m_workBook.Worksheets.Add("Stavke")
            m_Worksheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            m_Worksheet.Rows(0).Cells(0).CellFormat.Font.Height = 300
            m_Worksheet.Rows(0).Cells(0).Value = "Dokument: " + m_Nalog.BROJNALOGA


            ' The grid is exported from row 1, column 0, so it sits directly under the title
            ' written in row 0.
            UltraGridExcelExporter1.Export(grdStavke, m_Worksheet, 1, 0)


            m_workBook.Save(m_File)

            Cursor.Current = Cursors.Default
            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" + vbCrLf + m_File + vbCrLf + "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim p = New System.Diagnostics.Process()
                ' Starting a Process whose FileName is the .xls file opens it with the shell's
                ' associated program. The quoted path plus " /e" is passed as the argument string.
                p.StartInfo.Arguments = Chr(34) + m_File + Chr(34) + " /e"
                p.StartInfo.FileName = m_File
                p.Start()
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the list of predefined work descriptions. In mode 2 the list is only viewed; in any
    ''' other mode it works as a picker filtered by the order's assigned user, and the chosen text
    ''' is appended to txtOpis.
    ''' </summary>
    Private Sub btnListRadnje_Click_1(sender As System.Object, e As System.EventArgs) Handles btnListRadnje.Click
        Try
            If m_mode = 2 Then
                Dim frm As New frm_ITEM_LIST(False, 62, True, 850, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
                frm.ShowDialog()
                frm.Dispose()
            Else
                Dim frm As New frm_ITEM_LIST(True, 62, True, 850, m_Nalog.USR_ID_ODRADIO, 0, False, False, Nothing, Nothing, "", False, "", True, False)
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If frm.CHOSED_ID > 0 Then
                        ' Appends on a new line, then trims. For example, an empty box plus vbCrLf
                        ' plus "Pregled" becomes "Pregled" after Trim, so an empty description
                        ' never starts with a blank line.
                        txtOpis.Text += vbCrLf + frm.CHOSED_OPIS
                        txtOpis.Text = txtOpis.Text.Trim
                    End If
                End If
                frm.Dispose()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnCoppy_Click_1(sender As System.Object, e As System.EventArgs) Handles btnCoppy.Click
        Try
            ' The whole copy is done by DuplicateNalog on the current order; this handler only
            ' reports its exceptions.
            DuplicateNalog(m_Nalog)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the maximized visit-history report for this order's contact, filtered by the globally
    ''' selected business premises and payment device.
    ''' </summary>
    Private Sub btnHistoryVisit_Click(sender As System.Object, e As System.EventArgs)
        Try
            Dim m_Filter As New BASE_FILTER
            m_Filter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            m_Filter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            m_Filter.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
            m_Filter.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA
            m_Filter.ContactID = m_Nalog.CONTACT_ID
            m_Filter.ContactName = m_Nalog.CONTACT_NAME
            m_Filter.INDEX = 2
            Dim frm As New frm_IZV_FRIZ_RADNJE(m_Filter, False)
            frm.WindowState = FormWindowState.Maximized
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Runs on the worker thread. It saves the order's report as a PDF in a subfolder named after
    ''' the order ID under the configured orders path. It does nothing when the description is
    ''' blank, the path is blank, or the folder does not exist.
    ''' </summary>
    Private Sub bwFileSave_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwFileSave.DoWork
        Try
            ' txtOpis belongs to the UI thread, so its text is read through Me.Invoke rather than
            ' directly from the worker.
            If CStr(Me.Invoke(New Func(Of String)(Function() txtOpis.Text))).Trim <> "" Then
                If G_Postavke_DB.SER_NALOZI_PATH.Trim <> "" Then
                    Dim m_print As New BASE_PrintReport

                    If Directory.Exists(G_Postavke_DB.SER_NALOZI_PATH) = True Then
                        ' For example, a path "D:\Nalozi" and order ID 57 give "D:\Nalozi/57".
                        ' CreateDirectory does nothing if that folder already exists.
                        Dim m_FolderName As String = G_Postavke_DB.SER_NALOZI_PATH + "/" + m_Nalog.ID.ToString
                        Directory.CreateDirectory(m_FolderName)
                        Dim lreport As New Microsoft.Reporting.WinForms.LocalReport
                        Dim m_report As New frm_Report
                        ' SER_ISPIS_OptometrijskiNalog fills lreport for this order. Its True
                        ' result gates the save, and the report's DisplayName becomes the file
                        ' name.
                        If m_report.SER_ISPIS_OptometrijskiNalog(lreport, m_Nalog) Then
                            Dim m_FileName As String = m_FolderName + "\" + lreport.DisplayName + ".PDF"
                            ' An existing PDF with the same name is deleted first. If the delete
                            ' fails, the error is shown but the save below is still attempted.
                            If File.Exists(m_FileName) = True Then
                                Try
                                    mod_FileDelete(m_FileName)
                                Catch ex As Exception
                                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                                End Try
                            End If
                            Dim m_print_2 As New BASE_PrintReport
                            ' The report is saved into the order folder, not to the m_FileName
                            ' path built above; that path is used only for the delete check.
                            m_print.Save(lreport, PRINT_TYPE.Ispis_direktni, m_FolderName, False)
                        End If
                        m_report.Dispose()
                        lreport.Dispose()
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Lets the user pick an organization unit and stores its ID on the order and its name in the
    ''' label.
    ''' </summary>
    Private Sub btnListOrganizationUnits_Click(sender As System.Object, e As System.EventArgs) Handles btnListOrganizationUnits.Click
        Try
            Dim frm As New DRATATO.frm_BASE_OrganisationUnitLista(True)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The choice is accepted only if the list's grid still has an active row when the
                ' dialog returns OK.
                If frm.grdImputs.ActiveRow IsNot Nothing Then
                    lblOrganizationUnit.Text = frm.CHOSED_NAME
                    m_Nalog.OrganisationUnitID = frm.CHOSED_ID
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Edits the selected order item in a retail-price or wholesale-price item editor, chosen by
    ''' m_SKLADISTE_TIP, and copies the edited values back into the active grid row. Any warehouse
    ''' type other than 1 or 2 makes the click do nothing.
    ''' </summary>
    Private Sub btnDetailGUEST_Click(sender As System.Object, e As System.EventArgs) Handles btnDetailGUEST.Click
        Try
            If grdStavke.ActiveRow Is Nothing Then Exit Sub

            ' Items of an order that already has a bill may be changed only when the local setting
            ' allows it.
            If m_Nalog.BILL_ID > 0 And G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE = False Then
                MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_mode = BASE_ACTION.VIEW Then
                MessageBox.Show("Za izmjenu stavkle kliknite na 'Izmjeni'!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm As frm_SER_NALOG_ITEM_MPC
            ' The item to edit is built from the active grid row, so the editor starts from the
            ' values shown in the grid.
            Dim m_item As New SER_NalogArticleItem(grdStavke.ActiveRow)

            If Me.m_SKLADISTE_TIP = 2 Then
                frm = New frm_SER_NALOG_ITEM_MPC(m_Nalog, G_Postavke_LOCAL.Show_OPIS, 1D, "")
                frm.LoadData(m_item)
                frm.ShowDialog()
                If frm.ISChanged = True Then
                    ISChanged = True


                    grdStavke.ActiveRow.Cells("NAZIV").Value = frm.m_Imput_SN.ARTIKAL
                    grdStavke.ActiveRow.Cells("OPIS").Value = frm.m_Imput_SN.ARTIKAL_OPIS
                    grdStavke.ActiveRow.Cells("ARTIKAL_ID").Value = frm.m_Imput_SN.ArticleID
                    grdStavke.ActiveRow.Cells("PDV_ID").Value = frm.m_Imput_SN.TAXES_ID
                    grdStavke.ActiveRow.Cells("CODE").Value = frm.m_Imput_SN.SIFRA
                    grdStavke.ActiveRow.Cells("QUANTITY").Value = frm.m_Imput_SN.COUNT
                    grdStavke.ActiveRow.Cells("RABAT").Value = frm.m_Imput_SN.DISCOUNT
                    grdStavke.ActiveRow.Cells("JED_MJERE").Value = frm.m_Imput_SN.ARTIKAL_MJERA
                    grdStavke.ActiveRow.Cells("DESCRIPTION_ADDITIONAL").Value = frm.m_Imput_SN.ARTIKAL_OPIS2
                    ' Writing DELETED = False and restoring the "BRIŠI" label means that saving an
                    ' edit also brings back a row that had been flagged for deletion.
                    grdStavke.ActiveRow.Cells("DELETED").Value = False
                    grdStavke.ActiveRow.Cells("DELETE").Value = "BRIŠI"
                    grdStavke.ActiveRow.Cells("MPC").Value = frm.m_Imput_SN.MPC
                    grdStavke.ActiveRow.Cells("MPC_RABAT").Value = frm.m_Imput_SN.MPC_WITH_DISCOUNT
                    ' TOTAL_MPC is rounded to 2 decimals here, as in the VPC branch below.
                    grdStavke.ActiveRow.Cells("TOTAL_MPC").Value = RoundDecimal(frm.m_Imput_SN.MPC_WITH_DISCOUNT * frm.m_Imput_SN.COUNT, 2)

                    grdStavke.ActiveRow.Cells("PRICE").Value = frm.m_Imput_SN.PRICE
                    ' For example, PRICE 100 and DISCOUNT 15 give PRICE_RABAT 100 × 0.85 = 85.
                    grdStavke.ActiveRow.Cells("PRICE_RABAT").Value = frm.m_Imput_SN.PRICE * (1 - (frm.m_Imput_SN.DISCOUNT / 100))
                    ' TOTAL_VPC reads PRICE_RABAT back from the cell just written, so that cell
                    ' must be set first. With COUNT 3 and PRICE_RABAT 85, the total is 255.00.
                    grdStavke.ActiveRow.Cells("TOTAL_VPC").Value = RoundDecimal(frm.m_Imput_SN.COUNT * grdStavke.ActiveRow.Cells("PRICE_RABAT").Value, 2)
                    grdStavke.ActiveRow.Cells("PDV").Value = frm.m_Imput_SN.TAX_value
                    grdStavke.ActiveRow.Cells("PDV_ID").Value = frm.m_Imput_SN.TAXES_ID
                    grdStavke.ActiveRow.Cells("USER_ASIGNED_ID").Value = frm.m_Imput_SN.USER_ID
                    grdStavke.ActiveRow.Cells("USER_ASIGNED").Value = frm.m_Imput_SN.USER
                    grdStavke.ActiveRow.Cells("SNA_IS_DODATNO").Value = frm.m_Imput_SN.IS_DODATNO
                    grdStavke.ActiveRow.Cells("IS_USLUGA").Value = frm.m_Imput_SN.ARTICAL_IS_USLUGA
                    ' Focus goes back to the grid so the user can carry on working through the
                    ' items.
                    Me.ActiveControl = grdStavke
                End If
                frm.Dispose()

            ElseIf m_SKLADISTE_TIP = 1 Then
                Dim frm_vpc As frm_SER_NALOG_ITEM_VPC
                ' The wholesale editor is built without the description-visibility and quantity
                ' arguments the retail editor takes. It writes back the same set of cells with the
                ' same formulas.
                frm_vpc = New frm_SER_NALOG_ITEM_VPC(m_Nalog, "")
                frm_vpc.LoadData(m_item)
                frm_vpc.ShowDialog()
                If frm_vpc.ISChanged = True Then
                    ISChanged = True


                    grdStavke.ActiveRow.Cells("NAZIV").Value = frm_vpc.m_Imput_SN.ARTIKAL
                    grdStavke.ActiveRow.Cells("OPIS").Value = frm_vpc.m_Imput_SN.ARTIKAL_OPIS
                    grdStavke.ActiveRow.Cells("ARTIKAL_ID").Value = frm_vpc.m_Imput_SN.ArticleID
                    grdStavke.ActiveRow.Cells("PDV_ID").Value = frm_vpc.m_Imput_SN.TAXES_ID
                    grdStavke.ActiveRow.Cells("CODE").Value = frm_vpc.m_Imput_SN.SIFRA
                    grdStavke.ActiveRow.Cells("QUANTITY").Value = frm_vpc.m_Imput_SN.COUNT
                    grdStavke.ActiveRow.Cells("RABAT").Value = frm_vpc.m_Imput_SN.DISCOUNT
                    grdStavke.ActiveRow.Cells("JED_MJERE").Value = frm_vpc.m_Imput_SN.ARTIKAL_MJERA
                    grdStavke.ActiveRow.Cells("DESCRIPTION_ADDITIONAL").Value = frm_vpc.m_Imput_SN.ARTIKAL_OPIS2
                    grdStavke.ActiveRow.Cells("DELETED").Value = False
                    grdStavke.ActiveRow.Cells("DELETE").Value = "BRIŠI"
                    grdStavke.ActiveRow.Cells("MPC").Value = frm_vpc.m_Imput_SN.MPC
                    grdStavke.ActiveRow.Cells("MPC_RABAT").Value = frm_vpc.m_Imput_SN.MPC_WITH_DISCOUNT
                    ' For example, MPC_WITH_DISCOUNT 12.345 and COUNT 2 give 24.69 after rounding
                    ' to 2 decimals.
                    grdStavke.ActiveRow.Cells("TOTAL_MPC").Value = RoundDecimal(frm_vpc.m_Imput_SN.MPC_WITH_DISCOUNT * frm_vpc.m_Imput_SN.COUNT, 2)
                    grdStavke.ActiveRow.Cells("PRICE").Value = frm_vpc.m_Imput_SN.PRICE
                    grdStavke.ActiveRow.Cells("PRICE_RABAT").Value = frm_vpc.m_Imput_SN.PRICE * (1 - (frm_vpc.m_Imput_SN.DISCOUNT / 100))
                    ' As in the retail branch, this line depends on PRICE_RABAT having been
                    ' written just before.
                    grdStavke.ActiveRow.Cells("TOTAL_VPC").Value = RoundDecimal(frm_vpc.m_Imput_SN.COUNT * grdStavke.ActiveRow.Cells("PRICE_RABAT").Value, 2)
                    grdStavke.ActiveRow.Cells("PDV").Value = frm_vpc.m_Imput_SN.TAX_value
                    grdStavke.ActiveRow.Cells("PDV_ID").Value = frm_vpc.m_Imput_SN.TAXES_ID
                    grdStavke.ActiveRow.Cells("USER_ASIGNED_ID").Value = frm_vpc.m_Imput_SN.USER_ID
                    grdStavke.ActiveRow.Cells("USER_ASIGNED").Value = frm_vpc.m_Imput_SN.USER
                    grdStavke.ActiveRow.Cells("SNA_IS_DODATNO").Value = frm_vpc.m_Imput_SN.IS_DODATNO
                    grdStavke.ActiveRow.Cells("IS_USLUGA").Value = frm_vpc.m_Imput_SN.ARTICAL_IS_USLUGA
                    Me.ActiveControl = grdStavke
                End If
                frm_vpc.Dispose()
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Flags either the selected item or all items as deleted, after the user picks an option. The
    ''' billing guard is the same one used when editing an item.
    ''' </summary>
    Private Sub btnDeleteGUEST_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteGUEST.Click
        Try
            If m_Nalog.BILL_ID > 0 And G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE = False Then
                MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frmChose As New frm_BASE_ChoseFORM(True)
            frmChose.ADD_OPTION(1, "Brisanje odabrane stavke", 0)
            frmChose.ADD_OPTION(2, "Brisanje svih stavki", 0)
            frmChose.ADD_OPTION(3, "Odustani", 0)
            If frmChose.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Option 3, or closing the chooser without OK, leaves the items untouched.
                If frmChose.OptionChosed <> 3 Then
                    ' In view mode the chosen option is ignored without a message.
                    If m_mode = BASE_ACTION.VIEW Then
                    Else
                        If frmChose.OptionChosed = 1 Then
                            If grdStavke.ActiveRow Is Nothing Then
                            Else
                                ' Only the DELETED flag is set; the row stays in the grid and its
                                ' data source. UpdateData then commits the pending grid edit to
                                ' the bound table.
                                grdStavke.ActiveRow.Cells("DELETED").Value = True
                                Me.ISChanged = True
                                Me.ActiveControl = grdStavke
                                grdStavke.UpdateData()
                            End If
                        ElseIf frmChose.OptionChosed = 2 Then
                            Dim m_rowIndex As Integer
                            ' Deleting all items sets the flag directly on every row of
                            ' m_dtDataSource, including rows already flagged. An empty table
                            ' leaves the loop body unrun, but the form is still marked as changed.
                            For m_rowIndex = 0 To m_dtDataSource.Rows.Count - 1
                                m_dtDataSource.Rows(m_rowIndex)("DELETED") = True
                            Next
                            Me.ISChanged = True
                            Me.ActiveControl = grdStavke
                            grdStavke.UpdateData()
                        End If
                    End If
                End If

            End If

        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

End Class
