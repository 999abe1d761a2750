' These are the toolbar handlers for the service order form. One edits the selected item line in a
' dialog chosen by warehouse type. Others open the linked purchase orders, the creation info, a
' history report and the issue document, export the items grid to Excel, and list the order's
' actions. Each handler opens a modal form, reads its result, then disposes it. Afterwards it
' refreshes the grid row, the document counts or the whole form from that form's state. The
' handlers share m_Nalog (the current order), m_mode, m_SKLADISTE_TIP, the grdStavke grid and the
' global settings, user and licence objects.
Imports Infragistics.Shared
Imports Infragistics.Win
Imports DRATATO

Partial Public Class frm_SER_ServisniNalog_BASE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Edits the active item row in a dialog and, only if the dialog reports a change, copies its
    ''' m_Imput_SN values back into that row's cells.
    ''' </summary>
    Private Sub btnDetail_Click_1(sender As Object, e As EventArgs) Handles btnDetail.Click
        Try
            If grdStavke.ActiveRow Is Nothing Then Exit Sub
            ' A billed order (BILL_ID above zero) blocks item editing unless the setting allows
            ' it. VB's And evaluates both operands, so the setting is read even when BILL_ID is
            ' zero.
            If m_Nalog.BILL_ID > 0 And G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE = False Then
                MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' In mode 2 this button does nothing except point the user to the 'Izmjeni' button, as
            ' its message says.
            If m_mode = 2 Then
                MessageBox.Show("Za izmjenu stavkle kliknite na 'Izmjeni'!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The wrapper is built from the active row and handed to the dialog through LoadData,
            ' so the dialog starts from the row's current values.
            Dim artItem As New SER_NalogArticleItem(grdStavke.ActiveRow)

            ' Only the MPC and VPC warehouse types are handled. For any other type the click
            ' silently does nothing.
            If m_SKLADISTE_TIP = ENUM_RM_MAGACIN_TIP.MPC Then
                Dim frm As New frm_SER_NALOG_ITEM_MPC(m_Nalog, G_Postavke_LOCAL.Show_OPIS, 1D, "")
                frm.LoadData(artItem)
                frm.ShowDialog()
                ' If the dialog is closed without changes, the row is left untouched and the form
                ' is not marked as changed.
                If frm.ISChanged Then
                    ISChanged = True
                    ISChanged = True
                    With grdStavke.ActiveRow
                        .Cells("NAZIV").Value = frm.m_Imput_SN.ARTIKAL
                        .Cells("OPIS").Value = frm.m_Imput_SN.ARTIKAL_OPIS
                        .Cells("ARTIKAL_ID").Value = frm.m_Imput_SN.ArticleID
                        .Cells("PDV_ID").Value = frm.m_Imput_SN.TAXES_ID
                        .Cells("CODE").Value = frm.m_Imput_SN.SIFRA
                        .Cells("QUANTITY").Value = frm.m_Imput_SN.COUNT
                        .Cells("RABAT").Value = frm.m_Imput_SN.DISCOUNT
                        .Cells("JED_MJERE").Value = frm.m_Imput_SN.ARTIKAL_MJERA
                        .Cells("DESCRIPTION_ADDITIONAL").Value = frm.m_Imput_SN.ARTIKAL_OPIS2
                        ' A saved edit always clears the row's deleted flag and resets its delete
                        ' button caption.
                        .Cells("DELETED").Value = False
                        .Cells("DELETE").Value = "BRIŠI"
                        .Cells("MPC").Value = frm.m_Imput_SN.MPC
                        .Cells("MPC_RABAT").Value = frm.m_Imput_SN.MPC_WITH_DISCOUNT
                        ' The retail total is not rounded, e.g. MPC_WITH_DISCOUNT 12.5 times COUNT
                        ' 3 gives 37.5.
                        .Cells("TOTAL_MPC").Value = frm.m_Imput_SN.MPC_WITH_DISCOUNT * frm.m_Imput_SN.COUNT

                        .Cells("PRICE").Value = frm.m_Imput_SN.PRICE
                        ' The discount is a percentage, e.g. PRICE 100 with DISCOUNT 15 gives 100
                        ' × 0.85 = 85.
                        .Cells("PRICE_RABAT").Value = frm.m_Imput_SN.PRICE * (1 - (frm.m_Imput_SN.DISCOUNT / 100))
                        ' This reads PRICE_RABAT back from the cell written just above, so it must
                        ' stay after that line. For example, COUNT 3 × 85 gives 255, which is
                        ' passed to RoundDecimal with 2 decimals.
                        .Cells("TOTAL_VPC").Value = RoundDecimal(frm.m_Imput_SN.COUNT * .Cells("PRICE_RABAT").Value, 2)
                        .Cells("PDV").Value = frm.m_Imput_SN.TAX_value
                        .Cells("PDV_ID").Value = frm.m_Imput_SN.TAXES_ID
                        .Cells("USER_ASIGNED_ID").Value = frm.m_Imput_SN.USER_ID
                        .Cells("USER_ASIGNED").Value = frm.m_Imput_SN.USER
                        .Cells("SNA_IS_DODATNO").Value = frm.m_Imput_SN.IS_DODATNO
                        .Cells("IS_USLUGA").Value = frm.m_Imput_SN.ARTICAL_IS_USLUGA
                    End With
                    ' Returns focus to the grid so the user continues from the edited row.
                    Me.ActiveControl = grdStavke
                End If
                ' Disposed only after all m_Imput_SN values have been copied, since they are read
                ' from the dialog.
                frm.Dispose()
            ElseIf m_SKLADISTE_TIP = ENUM_RM_MAGACIN_TIP.VPC Then
                ' The wholesale dialog takes different constructor arguments, but its row mapping
                ' repeats the MPC branch. A change to one mapping must be mirrored in the other.
                Dim frm As New frm_SER_NALOG_ITEM_VPC(m_Nalog, "")
                frm.LoadData(artItem)
                frm.ShowDialog()
                If frm.ISChanged Then
                    ISChanged = True
                    ISChanged = True
                    With grdStavke.ActiveRow
                        .Cells("NAZIV").Value = frm.m_Imput_SN.ARTIKAL
                        .Cells("OPIS").Value = frm.m_Imput_SN.ARTIKAL_OPIS
                        .Cells("ARTIKAL_ID").Value = frm.m_Imput_SN.ArticleID
                        .Cells("PDV_ID").Value = frm.m_Imput_SN.TAXES_ID
                        .Cells("CODE").Value = frm.m_Imput_SN.SIFRA
                        .Cells("QUANTITY").Value = frm.m_Imput_SN.COUNT
                        .Cells("RABAT").Value = frm.m_Imput_SN.DISCOUNT
                        .Cells("JED_MJERE").Value = frm.m_Imput_SN.ARTIKAL_MJERA
                        .Cells("DESCRIPTION_ADDITIONAL").Value = frm.m_Imput_SN.ARTIKAL_OPIS2
                        .Cells("DELETED").Value = False
                        .Cells("DELETE").Value = "BRIŠI"
                        .Cells("MPC").Value = frm.m_Imput_SN.MPC
                        .Cells("MPC_RABAT").Value = frm.m_Imput_SN.MPC_WITH_DISCOUNT
                        .Cells("TOTAL_MPC").Value = frm.m_Imput_SN.MPC_WITH_DISCOUNT * frm.m_Imput_SN.COUNT

                        .Cells("PRICE").Value = frm.m_Imput_SN.PRICE
                        .Cells("PRICE_RABAT").Value = frm.m_Imput_SN.PRICE * (1 - (frm.m_Imput_SN.DISCOUNT / 100))
                        .Cells("TOTAL_VPC").Value = RoundDecimal(frm.m_Imput_SN.COUNT * .Cells("PRICE_RABAT").Value, 2)

                        .Cells("PDV").Value = frm.m_Imput_SN.TAX_value
                        .Cells("PDV_ID").Value = frm.m_Imput_SN.TAXES_ID
                        .Cells("USER_ASIGNED_ID").Value = frm.m_Imput_SN.USER_ID
                        .Cells("USER_ASIGNED").Value = frm.m_Imput_SN.USER
                        .Cells("SNA_IS_DODATNO").Value = frm.m_Imput_SN.IS_DODATNO
                        .Cells("IS_USLUGA").Value = frm.m_Imput_SN.ARTICAL_IS_USLUGA
                    End With
                    Me.ActiveControl = grdStavke
                End If
                frm.Dispose()
            End If
        Catch ex As Exception
            ' Any failure during the edit is shown as an informational message, and the row may be
            ' left partly updated.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Opens purchase order administration filtered to this order by ID and number. The document
    ''' counts are refreshed after it closes, whether or not anything changed.
    ''' </summary>
    Private Sub btnNarudzbe_Click(sender As Object, e As EventArgs) Handles btnNarudzbe.Click
        Try
            Dim filter As New BASE_FILTER
            filter.SERVISNI_NALOG_ID = m_Nalog.ID
            filter.SERVISNI_NALOG = m_Nalog.BROJNALOGA
            filter.INDEX = 2
            Dim FRM As New frm_RM_PurchaseOrder_Administration(filter, False)
            FRM.ShowDialog()
            FRM.Dispose()
            GetDocumentsCounts()
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows who created the order and when, except in mode 3. Errors here are swallowed without
    ''' any message.
    ''' </summary>
    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click
        Try
            If m_mode <> 3 Then
                Dim FRM As New frm_BASE_CreationInfo(m_Nalog.USER_CREATED, m_Nalog.DATE_CREATED)
                FRM.StartPosition = FormStartPosition.Manual
                ' Subtracting the form's width places it with its right edge at the mouse cursor.
                FRM.Location = New Point(System.Windows.Forms.Cursor.Position.X - FRM.Width, System.Windows.Forms.Cursor.Position.Y)
                FRM.ShowDialog()
                FRM.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnHistory_Click(sender As Object, e As EventArgs) Handles btnHistory.Click
        Try
            ' An order with ID 0 has no stored history, so nothing is shown.
            If m_Nalog.ID = 0 Then Exit Sub
            If G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim FILTER As New BASE_FILTER
            Dim FRMGET As New frm_BASE_DB_Get
            Dim DATA As DataTable

            FILTER.SERVISNI_NALOG_ID = m_Nalog.ID
            ' The fetch runs inside the modal frm_BASE_DB_Get. After it closes, isOK tells
            ' success, ResObj holds the DataTable and m_bw_ErrMess holds the error text.
            FRMGET.SetAction(ENUM_BASE_TYPE.FILTER_SERVICNI_IZVJESTAJ, FILTER)

            FRMGET.ShowDialog()
            If FRMGET.isOK Then
                DATA = FRMGET.ResObj
                ' The returned table is shown read-only in a generic item grid, positioned left of
                ' the cursor like the info window.
                Dim frm As New frm_ITEM_GRID(ENUM_FORM_TYPE_STAVKA.GRID_SERVISNI_IZVJESTAJ_STAVKE, DATA, False, True, Nothing, True, False, False, False)
                frm.StartPosition = FormStartPosition.Manual
                frm.Location = New Point(System.Windows.Forms.Cursor.Position.X - frm.Width, System.Windows.Forms.Cursor.Position.Y)
                frm.ShowDialog()
                frm.Dispose()
            Else
                MessageBox.Show(FRMGET.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            FRMGET.Dispose()
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the order's existing issue document if it has one, otherwise starts creating one from
    ''' the order's normatives. This requires the goods module licence.
    ''' </summary>
    Private Sub btnIzdatnica_Click(sender As Object, e As EventArgs) Handles btnIzdatnica.Click
        Try
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If m_Nalog.IZDATNICA_ID > 0 Then
                Call Show_RM_DocumentDetail(m_Nalog.IZDATNICA_ID)
            Else
                ' A missing warehouse setting only triggers an offer to open the settings form.
                ' Creation continues either way, and SER_SKLADISTE_ID is read again below, after
                ' that form closes.
                If G_Postavke_DB.SER_SKLADISTE_ID = 0 Then
                    If MessageBox.Show("Nisu postavljene postavke skladišta!" & vbCrLf & "Želite li postaviti potrebne postavke?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Dim frmPostavke As New frm_Admin_SYSTEM_SERVIS
                        frmPostavke.RefreshData()
                        frmPostavke.ShowDialog()
                        frmPostavke.Dispose()
                    End If
                End If

                Dim FRM As New frm_RM_IZDATNICA_ORIG
                FRM.LoadSN_NORMATIVS(m_Nalog, G_Postavke_DB.SER_SKLADISTE_ID)
                FRM.ShowDialog()
                ' The whole form is reloaded only when the issue dialog reports a change.
                If FRM.ISChanged Then RefreshData()
                FRM.Dispose()
            End If
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Try
            ' Users without export permission get no message; the click just ends.
            If G_Korisnik_Logged.CanExportToExcell = False Then Exit Sub
            Dim filename As String
            Dim FRM_SFD As New SaveFileDialog
            With FRM_SFD
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With
            If FRM_SFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
                filename = FRM_SFD.FileName
            Else
                Exit Sub
            End If
            Dim wbTemp As New Infragistics.Documents.Excel.Workbook
            Dim WsTemp As Infragistics.Documents.Excel.Worksheet
            ' Row 0 holds the order-number title, so the grid is exported starting at row 1,
            ' column 0.
            WsTemp = wbTemp.Worksheets.Add("Stavke")

            WsTemp.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            WsTemp.Rows(0).Cells(0).CellFormat.Font.Height = 300
            WsTemp.Rows(0).Cells(0).Value = "Dokument: " + m_Nalog.BROJNALOGA
            Me.UltraGridExcelExporter1.Export(grdStavke, WsTemp, 1, 0)

            wbTemp.Save(filename)
            Cursor.Current = System.Windows.Forms.Cursors.Default

            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & filename & vbCrLf & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim proc As New System.Diagnostics.Process
                ' FileName is the saved workbook itself, so starting the process opens it with its
                ' associated program. Arguments adds the quoted path and /e.
                proc.StartInfo.Arguments = Chr(34) + filename + Chr(34) & Chr(32) & "/e"
                proc.StartInfo.FileName = filename
                proc.Start()
            End If
        Catch ex As Exception
            ' The cursor is reset on failure too, so an error does not leave a busy cursor
            ' showing.
            Cursor.Current = System.Windows.Forms.Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnRadnje_Click(sender As Object, e As EventArgs) Handles btnRadnje.Click
        Try
            ' Lists the actions linked to this order's ID under the wholesale document type.
            ' Counts are refreshed only if the list reports a change, unlike the purchase order
            ' button.
            Dim FRM As New frm_ITEM_LIST(False, 36, True, 700, ENUM_RM_DOCUMENT_TYPE.DOC_VELEPRODAJA, m_Nalog.ID, False, False, Nothing, Nothing, "", False, "", False, False)
            FRM.ShowDialog()
            If FRM.ISChanged Then GetDocumentsCounts()
            FRM.Dispose()
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
