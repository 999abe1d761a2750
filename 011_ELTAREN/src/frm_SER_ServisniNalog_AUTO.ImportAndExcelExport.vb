' Adds item import, Excel export, grid row marking, numeric-editor focus handling and bill-list
' access to the service-order form. The import reads a delimited file into the form field _dt and
' hands it to LoadToMatchTable. Its second branch copies document items into m_dtDataSource, the
' table behind grdStavke. The Excel export and the bill list both work on the current order held
' in m_Nalog; a changed bill list also refreshes the form.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Documents.Excel
Imports DRATATO


Partial Public Class frm_SER_ServisniNalog_AUTO
    Inherits System.Windows.Forms.Form

    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        ' Only users who may administrate the warehouse get past this point; everyone else sees a
        ' message and nothing is imported.
        If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE Then
            System.Windows.Forms.MessageBox.Show("Logirani korisnik nema prava na odabrnu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Try
            ' In mode 2 the import is refused, and the user is sent to the 'Izmjeni' option
            ' instead.
            If m_mode = 2 Then
                MessageBox.Show("Za izmjenu kliknite na opciju 'Izmjeni'!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The Using block disposes the option chooser after both branches. Choosing 100
            ' ("Odustani") or closing the chooser matches neither branch, so nothing happens.
            Using frm As New frm_BASE_ChoseFORM(True)
            frm.ADD_OPTION(2, "Uvoz artikala iz produx datoteke", 0)
            frm.ADD_OPTION(100, "Odustani", 0)

            If frm.ShowDialog = DialogResult.OK Then
                If frm.OptionChosed = 2 Then
                    Dim fd As OpenFileDialog = New OpenFileDialog()
                    Dim strFileName As String
                    Dim strError As String = ""


                    fd.Filter = "px File(*.px)|*.px"
                    fd.FilterIndex = 1
                    fd.RestoreDirectory = True

                    If fd.ShowDialog() = DialogResult.OK Then
                        strFileName = fd.FileName

                    Else
                        Exit Sub
                    End If

                    ' The parsed file is kept in the form field _dt, so later code that reads _dt
                    ' sees this import.
                    _dt = OpenDelimitedFile(strFileName, True, ";", 1250)

                    'provjeri da li su artikli snimani iz istog izvora                        
                    If GetStringValue(_dt.Rows(0), "BASE_VALUTA_ISO") <> G_Postavke_DB.BASE_VALUTA_ISO Then
                        System.Windows.Forms.MessageBox.Show("Ne podudara se valuta exporta i programa!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    LoadToMatchTable(_dt, True)
                ElseIf frm.OptionChosed = 3 Then
                    ' Loads the transfer documents linked to this service order, and the user
                    ' picks one of them in the item grid.
                    Dim DBLayer As New DAL_DB_SKL_DOC(G_ConString)
                    Dim filter As New BASE_FILTER
                    filter.SERVISNI_NALOG_ID = m_Nalog.ID
                    Dim dt As DataTable = DBLayer.RM_GET_MEDJUSKLADISNICE_FOR_IMPORT(filter)
                    Dim frmItemGRID As New frm_ITEM_GRID(ITEM_GRID_TYPE.PRODAJNA_DOKUMENTA_FOR_IMPORT, dt, False, False, Nothing, False, True, False, False)

                    If frmItemGRID.ShowDialog = DialogResult.OK Then
                        Dim dokument As New RM_Document(frmItemGRID.CHOSED_ID)
                        For i As Integer = 0 To dokument.dtStavke.Rows.Count - 1
                            ' Each item has its own Try, so a failing item shows its message and
                            ' the loop goes on to the next one. The row is added before its fields
                            ' are filled, so the Catch removes it again when an error comes
                            ' partway.
                            Dim RowNew As DataRow = Nothing
                            Try

                                RowNew = m_dtDataSource.Rows.Add
                                RowNew("ID") = 0
                                RowNew("NAZIV") = dokument.dtStavke.Rows(i)("ART_NAZIV")
                                RowNew("OPIS") = dokument.dtStavke.Rows(i)("SDS_STAVKA_OPIS")
                                RowNew("ARTIKAL_ID") = dokument.dtStavke.Rows(i)("SDS_ART_ID")
                                RowNew("CODE") = dokument.dtStavke.Rows(i)("ART_SIFRA")
                                RowNew("QUANTITY") = dokument.dtStavke.Rows(i)("SDS_COUNT")
                                RowNew("RABAT") = dokument.dtStavke.Rows(i)("SDS_DISCOUNT")
                                RowNew("JED_MJERE") = dokument.dtStavke.Rows(i)("SDS_MJERA")
                                RowNew("DELETED") = False
                                RowNew("DELETE") = "BRIŠI"

                                ' Each item loads its own article, so tax rate and tax ID come
                                ' from the article record and not from the document line.
                                Dim ARTIKAL_ID As Integer = dokument.dtStavke.Rows(i)("SDS_ART_ID")
                                Dim artikal As New FIN_Artical(ARTIKAL_ID)

                                RowNew("PDV") = artikal.TAX_value
                                RowNew("PDV_ID") = artikal.TAXES_ID

                                ' In a retail warehouse, services take the document's unit sales
                                ' price, while goods take the article's own PRICE and MPC. Example
                                ' for a service: price 100, PDV 17, RABAT 10 gives MPC 117 and
                                ' MPC_RABAT 105.3. With QUANTITY 2, TOTAL_MPC is 210.6001.
                                If m_SKLADISTE_TIP = WAREHOUSE_TIP.PRODAJNO_MALOPRODAJNO Then

                                    If artikal.IS_USLUGA Then
                                        RowNew("PRICE") = GetValue(dokument.dtStavke.Rows(i), "SDS_PRICE_JED_PRODAJNI")
                                        RowNew("MPC") = GetValue(dokument.dtStavke.Rows(i), "SDS_PRICE_JED_PRODAJNI") * (1 + (RowNew("PDV") / 100))
                                        RowNew("MPC_RABAT") = RowNew("PRICE") * (1 + (RowNew("PDV") / 100)) * (1 - (RowNew("RABAT") / 100))
                                        RowNew("TOTAL_MPC") = RowNew("QUANTITY") * RowNew("MPC_RABAT") + 0.0001
                                    Else
                                        RowNew("PRICE") = artikal.PRICE
                                        RowNew("MPC") = artikal.MPC
                                        RowNew("MPC_RABAT") = artikal.MPC * (1 - (RowNew("RABAT") / 100))
                                        RowNew("TOTAL_MPC") = RowNew("QUANTITY") * RowNew("MPC_RABAT") + 0.0001
                                    End If

                                Else
                                    ' Outside retail, all values come from the document line.
                                    ' Example: price 100, discount 10, count 3, PDV 17 gives
                                    ' PRICE_RABAT 90, TOTAL_VPC 270 and TOTAL_MPC 315.9.
                                    RowNew("PRICE") = GetValue(dokument.dtStavke.Rows(i), "SDS_PRICE_JED_PRODAJNI")
                                    RowNew("MPC") = RowNew("PRICE") * (1 + (RowNew("PDV") / 100))
                                    RowNew("PRICE_RABAT") = GetValue(dokument.dtStavke.Rows(i), "SDS_PRICE_JED_PRODAJNI") - (GetValue(dokument.dtStavke.Rows(i), "SDS_PRICE_JED_PRODAJNI") * GetValue(dokument.dtStavke.Rows(i), "SDS_DISCOUNT") / 100)
                                    RowNew("MPC_RABAT") = RowNew("PRICE") * (1 + (RowNew("PDV") / 100)) * (1 - (RowNew("RABAT") / 100))
                                    RowNew("TOTAL_VPC") = RoundDecimal(RowNew("PRICE_RABAT") * GetValue(dokument.dtStavke.Rows(i), "SDS_COUNT"), 2)
                                    ' PRICE is replaced by the article price only after MPC,
                                    ' MPC_RABAT and the totals were worked out from the document
                                    ' price. Those values therefore still reflect the document.
                                    RowNew("PRICE") = artikal.PRICE
                                    RowNew("TOTAL_MPC") = RoundDecimal(RowNew("TOTAL_VPC") * (1 + (RowNew("PDV") / 100)), 2)
                                End If

                            Catch ex As Exception
                                If RowNew IsNot Nothing Then m_dtDataSource.Rows.Remove(RowNew)
                                SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try
                        Next i

                        ' Commits pending grid edits so the grid and m_dtDataSource agree after
                        ' the new rows are added.
                        grdStavke.UpdateData()
                    End If

                    frmItemGRID.Dispose()
                End If
            End If
            End Using

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Try
            ' Users without export rights leave silently, before any dialog opens.
            If G_Korisnik_Logged.CanExportToExcell = False Then Exit Sub

            Dim fd As New SaveFileDialog
            Dim FILE_FULL_NAME As String

            With fd
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            If fd.ShowDialog = DialogResult.OK Then
                FILE_FULL_NAME = fd.FileName
            Else
                Exit Sub
            End If

            Dim workbook As New Workbook
            Dim worksheet As Worksheet
            worksheet = workbook.Worksheets.Add("Stavke")

            worksheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            ' Infragistics Excel font heights are in twips, so 300 is a 15-point heading.
            worksheet.Rows(0).Cells(0).CellFormat.Font.Height = 300
            worksheet.Rows(0).Cells(0).Value = "Dokument: " & m_Nalog.BROJNALOGA

            ' The export starts at row 1, column 0, which keeps the order-number heading in row 0
            ' from being overwritten.
            Me.UltraGridExcelExporter1.Export(Me.grdStavke, worksheet, 1, 0)
            workbook.Save(FILE_FULL_NAME)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            Dim an As DialogResult = MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & Chr(13) & Chr(10) & _
                                                         FILE_FULL_NAME & Chr(13) & Chr(10) & _
                                                         "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If an = DialogResult.Yes Then
                Dim proc As New System.Diagnostics.Process
                ' The process is started with the saved file itself as FileName, and the quoted
                ' path plus " /e" is passed as arguments.
                proc.StartInfo.Arguments = Chr(34) & FILE_FULL_NAME & Chr(34) & " /e"
                proc.StartInfo.FileName = FILE_FULL_NAME
                proc.Start()
            End If

        Catch ex As Exception
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Runs for each grid row as it is initialized. Rows flagged SNA_IS_DODATNO get the green icon
    ''' in StatusIco, and all others have the icon cleared. Any error, such as a missing column, is
    ''' swallowed and leaves the row unchanged.
    ''' </summary>
    Private Sub grdStavke_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdStavke.InitializeRow
        Try
            Dim IS_DODATNO As Boolean = GetValue(e.Row, "SNA_IS_DODATNO")

            If IS_DODATNO Then
                e.Row.Cells("StatusIco").Value = My.Resources.LGH_GREEN
            Else
                e.Row.Cells("StatusIco").Value = DBNull.Value
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub neVPC_GotFocus(sender As Object, e As EventArgs) Handles neKM.AfterEnterEditMode
        Try
            ' BeginInvoke queues the selection to run after this AfterEnterEditMode handler
            ' returns, once the editor is already in edit mode. The sender is remembered in
            ' m_active_num_editor for use by other code.
            BeginInvoke(New MethodInvoker(AddressOf SelectAllTextInNumericEditor))
            m_active_num_editor = sender
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnRacuni_Click(sender As Object, e As EventArgs) Handles btnRacuni.Click
        Try
            ' Only users who may administrate bills can open the bill list.
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine &
                        "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The bill list is opened for the current order m_Nalog, and its ISChanged flag is
            ' carried over to this form.
            Dim frm As New frm_FIN_BillList(False, Nothing, Nothing, Nothing, m_Nalog)
            frm.ShowDialog()

            If frm.ISChanged Then
                ISChanged = True

                ' The order status is updated only when a factured status ID is configured above
                ' zero. The inner Try means a failed status update is shown, but RefreshData still
                ' runs.
                If G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS_ID > 0 Then
                    Try
                        m_Nalog.UpdateStatus()
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                End If

                RefreshData()
            End If

            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
