' Lets the user filter a list of bills, search for them, print the result or export it to Excel,
' and return the chosen bill to the calling form. Each picker dialog stores an ID and a display
' name in the shared m_Filter and shows the name in a label. Each filter checkbox shows its panel
' and, once m_FORM_LOADED is set, opens its picker straight away. btnFind_Click rebuilds m_Filter,
' runs the query and binds the result to grdItems through m_dvResult, which printing then reads.
' Detail, delete and the Enter key call btnFind_Click directly to refresh the list.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports Microsoft.Reporting.WinForms


Partial Public Class frm_IZV_MP_RekapRac
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' None of the callers pass a sender or event args, and the handler uses neither. SetFilter
    ''' must run first so that m_Filter and m_FilterIspis match the current controls before the
    ''' query and the result label use them.
    ''' </summary>
    Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try


            SetFilter()

            Dim obj_Get As New frm_BASE_DB_Get()
            ' The query dialog gets the fixed action code 765 and the filter object. It runs
            ' modally, and on success it exposes the data in ResObj as a DataTable.
            obj_Get.SetAction(765, m_Filter)
            obj_Get.ShowDialog()

            If obj_Get.isOK Then
                ' m_dvResult and the grid are replaced only on success. On failure the previous
                ' result stays bound and the error text from the dialog is shown.
                m_dvResult = New DataView(CType(obj_Get.ResObj, DataTable))

                grdItems.DataSource = m_dvResult

                'poruka o broju zapisa
                grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
                lblResult.Text = m_FilterIspis

                Me.ActiveControl = grdItems
            Else
                MessageBox.Show(obj_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            obj_Get.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            ' The count comes from the DataView, which has no RowFilter here, so filters set in
            ' the grid do not change it.
            If m_dvResult.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim obj_Report As New frm_Report

            ' Both branches fill a LocalReport through MP_ISPIS_Rekapitulacija_R1 and continue
            ' only when it returns True. Preview fills the viewer's own report and shows it.
            ' Otherwise a standalone report is filled and sent straight to BASE_PrintReport.
            If My.Settings.ShowReportPreview Then
                ' The whole underlying table is passed, not the grid's sorted or filtered view, so
                ' grid-only filtering does not reach the report.
                If obj_Report.MP_ISPIS_Rekapitulacija_R1(obj_Report.rptViewer.LocalReport, m_dvResult.Table, m_FilterIspis, False) Then
                    obj_Report.ShowDialog()
                End If
            Else
                Dim reportCls As New LocalReport
                If obj_Report.MP_ISPIS_Rekapitulacija_R1(reportCls, m_dvResult.Table, m_FilterIspis, False) Then
                    Dim PrintReport As New BASE_PrintReport
                    PrintReport.PrintReport(reportCls, ePrintDoc.Test, "", "")
                End If
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' No Handles clause is attached here. The list is searched again only when ShowBillDetail
    ''' returns True, so the grid reflects any change made in the detail form.
    ''' </summary>
    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If Not grdItems.ActiveRow Is Nothing Then
                Dim BL_ID As Int32 = CInt(mod_Global.GetValue(grdItems.ActiveRow, "BL_ID"))
                If mod_Functions.ShowBillDetail(BL_ID) Then btnFind_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' There are no Handles here. The checks run in a fixed order: an active row, then the user's
    ''' bill-administration right, then confirmation, and only then the deletion. Failures are
    ''' reported through GetErrorMessage as an info box rather than through SHOW_EXCEPTION_MESSAGE.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            'brisanje rn
            If Not grdItems.ActiveRow Is Nothing Then
                If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                If MessageBox.Show("Jeste li sigurni da želite brisati račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

                Dim BL_ID As Int32 = CInt(mod_Global.GetValue(grdItems.ActiveRow, "BL_ID"))

                ' The bill object is built from the active row's BL_ID, and Delete removes it. A
                ' re-search follows, so the deleted row disappears from the grid.
                Dim oBILL As New FIN_Bill(BL_ID)
                oBILL.Delete()

                'osvježavamo listu
                btnFind_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            MessageBox.Show(mod_Main.GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnListComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListComp.Click
        Try
            Dim obj_CompList As New frm_BASE_CompanyList(1, True, False)
            If obj_CompList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Only a positive ID is accepted. Cancelling, or returning 0, keeps the previously
                ' chosen company in m_Filter and in the label.
                If obj_CompList.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName = obj_CompList.CHOSED_COMPANY_NAME
                    lblCompany.Text = obj_CompList.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID = obj_CompList.CHOSED_COMPANY_ID
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub lblCompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Try
            ' A CompanyID of 0 or less means no company has been chosen, so clicking the label
            ' does nothing.
            If m_Filter.CompanyID > 0 Then
                mod_Functions.ShowCompanyDetail(m_Filter.CompanyID)
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' KorisnikID above 0 marks a chosen user. No Handles clause attaches this routine here.
    ''' </summary>
    Private Sub lblUserAssign_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If m_Filter.KorisnikID > 0 Then
                mod_Functions.ShowUserDetail(m_Filter.KorisnikID)
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try

            ' Without an active row, no DialogResult is set, so the form stays open.
            If Not grdItems.ActiveRow Is Nothing Then
                Dim billID As Int32 = CInt(mod_Global.GetValue(grdItems.ActiveRow, "BL_ID"))
                Dim billName As String = CStr(mod_Global.GetValue(grdItems.ActiveRow, "BL_LABEL"))
                CHOSED_BILL_ID = billID
                CHOSED_BILL_NAME = billName
                ' CHOSED_ROWS holds the grid's whole selection, which can differ from the active
                ' row that supplies the ID and name. The caller reads these fields after
                ' ShowDialog returns OK.
                CHOSED_ROWS = grdItems.Selected.Rows
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        Try
            ' Users without the export right leave silently, with no message.
            If Not mod_Global.G_Korisnik_Logged.CanExportToExcell() Then Exit Sub

            Dim saveFileDialog As New SaveFileDialog
            With saveFileDialog
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With

            If saveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim filePath As String = saveFileDialog.FileName

                'kreiranje workbook-a Infragistics
                Dim ig_Workbook As New Infragistics.Documents.Excel.Workbook
                Dim ig_Worksheet As Infragistics.Documents.Excel.Worksheet

                ' The first row's first cell holds the filter description as a title.
                ig_Worksheet = ig_Workbook.Worksheets.Add("Racuni")
                ig_Worksheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
                ' Font height is in twips, so 300 gives 15-point text.
                ig_Worksheet.Rows(0).Cells(0).CellFormat.Font.Height = 300
                ig_Worksheet.Rows(0).Cells(0).Value = m_FilterIspis

                ' The grid is exported starting at row index 1, column 0, so it lands below the
                ' title cell without overwriting it.
                UltraGridExcelExporter1.Export(Me.grdItems, ig_Worksheet, 1, 0)


                ig_Workbook.Save(filePath)

                ' The cursor is reset on both the success path and the Catch path.
                Cursor.Current = Cursors.Default

                If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & filePath & vbCrLf & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    Dim pr As New Process
                    pr.StartInfo.Arguments = ControlChars.Quote & filePath & ControlChars.Quote & " /e"
                    ' FileName is the saved document itself, so starting the process opens it with
                    ' the program associated with .xls. The quoted path plus /e are passed as
                    ' arguments.
                    pr.StartInfo.FileName = filePath
                    pr.Start()
                End If

            End If

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    ''' <summary>
    ''' Pressing Enter runs the same search as the Find button. No Handles clause is attached here.
    ''' </summary>
    Private Sub txtPartner_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then btnFind_Click(Nothing, Nothing)
    End Sub

    Private Sub cbPoslovniProstor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPoslovniProstor.CheckedChanged
        panPoslovniProstor.Visible = cbPoslovniProstor.Checked

        ' The m_FORM_LOADED check stops checkbox states set during loading from popping up the
        ' picker. Unchecking only hides the panel; m_Filter is not cleared here.
        If cbPoslovniProstor.Checked And m_FORM_LOADED Then
            btnListaPoslovniProstori_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnListaPoslovniProstori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListaPoslovniProstori.Click
        Try
            Dim objItem As New frm_FIS_PoslovniProstorLista(True)
            If objItem.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only a positive ID replaces the current business-premises filter.
                If objItem.CHOSED_ID > 0 Then
                    m_Filter.POSLOVNI_PROSTOR_ID = objItem.CHOSED_ID
                    m_Filter.POSLOVNI_PROSTOR = objItem.CHOSED_NAME

                    lblOznaka_PP.Text = objItem.CHOSED_NAME
                End If
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListaNU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListaNU.Click
        Try
            Dim obj_NU As New frm_FIS_NaplatniUredjajLista(True, Nothing)
            If obj_NU.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' If the box was unchecked and the form is loaded, this fires
                ' cbPoslovniProstor_CheckedChanged, which opens the premises picker first. Any
                ' premises chosen there is then overwritten by the device's premises on the
                ' following lines. Unlike the other pickers, the ID is not checked for being above
                ' 0.
                cbPoslovniProstor.Checked = True 'ukoliko je potrebno odabrati NU onda se automatski može filtrirati po PP-u na koji je NU vezan

                m_Filter.NAPLATNI_UREDJAJ_ID = obj_NU.CHOSED_NU_ID
                m_Filter.POSLOVNI_PROSTOR_ID = obj_NU.CHOSED_PP_ID
                m_Filter.NAPLATNI_UREDJAJ = obj_NU.CHOSED_OZNAKA_NU
                m_Filter.POSLOVNI_PROSTOR = obj_NU.CHOSED_OZNAKA_PP

                lblOznaka_NU.Text = obj_NU.CHOSED_OZNAKA_NU
                lblOznaka_PP.Text = obj_NU.CHOSED_OZNAKA_PP
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDocumentList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDocumentList.Click
        Try

            Dim obj_Doc As New frm_ITEM_LIST(True, 1, False, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If obj_Doc.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only a positive ID replaces the document filter. Cancelling keeps the previous
                ' one.
                If obj_Doc.CHOSED_ID > 0 Then
                    m_Filter.DOKUMENT_ID = obj_Doc.CHOSED_ID
                    m_Filter.DOKUMENT = obj_Doc.CHOSED_NAME

                    lblDocument.Text = obj_Doc.CHOSED_NAME
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbDokument_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDokument.CheckedChanged
        ' Unlike the other filter checkboxes, checking this one does not open its picker
        ' automatically.
        panDocument.Visible = cbDokument.Checked
    End Sub


    Private Sub btnIzvoz_Click(sender As Object, e As EventArgs) Handles btnIzvoz.Click
        Try
            ' SetFilter is not called first, so the export gets m_Filter as last set by the
            ' pickers and by the most recent search.
            Dim objObrazac As New frm_EXPORT_RACUNI(m_Filter, False)
            objObrazac.ShowDialog()
            objObrazac.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbNaplatniUredjaj_CheckedChanged(sender As Object, e As EventArgs) Handles cbNaplatniUredjaj.CheckedChanged
        panNU.Visible = cbNaplatniUredjaj.Checked

        ' Same pattern as the other checkboxes: the picker opens on checking only after loading
        ' has finished.
        If cbNaplatniUredjaj.Checked And m_FORM_LOADED Then
            btnListaNU_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbGrupaArtikala_CheckedChanged(sender As Object, e As EventArgs) Handles cbGrupaArtikala.CheckedChanged
        panGroup.Visible = cbGrupaArtikala.Checked

        If cbGrupaArtikala.Checked And m_FORM_LOADED Then
            btnListGrupe_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnListGrupe_Click(sender As Object, e As EventArgs) Handles btnListGrupe.Click
        Try
            Dim objGrupe As New frm_FIN_ArtikalGrupaLista(True)
            If objGrupe.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not objGrupe.grdItems.ActiveRow Is Nothing Then
                    ' The ID and name are read from the picker's active grid row (AG_ID, AG_NAME)
                    ' rather than from CHOSED properties. An OK with no active row leaves GROUP_ID
                    ' unchanged.
                    m_Filter.GROUP_ID = CInt(mod_Global.GetValue(objGrupe.grdItems.ActiveRow, "AG_ID"))
                    lblGrupa.Text = CStr(mod_Global.GetValue(objGrupe.grdItems.ActiveRow, "AG_NAME"))
                End If
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbGrupaArtikalaNO_CheckedChanged(sender As Object, e As EventArgs) Handles cbGrupaArtikalaNO.CheckedChanged
        panGroupNO.Visible = cbGrupaArtikalaNO.Checked

        If cbGrupaArtikalaNO.Checked And m_FORM_LOADED Then
            btnListGrupeNO_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnListGrupeNO_Click(sender As Object, e As EventArgs) Handles btnListGrupeNO.Click
        Try
            Dim objGrupe As New frm_FIN_ArtikalGrupaLista(True)
            If objGrupe.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not objGrupe.grdItems.ActiveRow Is Nothing Then
                    ' This uses the same group picker as btnListGrupe_Click, but stores the choice
                    ' in GROUP_ID_NO and lblGrupaNO, leaving GROUP_ID alone.
                    m_Filter.GROUP_ID_NO = CInt(mod_Global.GetValue(objGrupe.grdItems.ActiveRow, "AG_ID"))
                    lblGrupaNO.Text = CStr(mod_Global.GetValue(objGrupe.grdItems.ActiveRow, "AG_NAME"))
                End If
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbSklasiste_CheckedChanged(sender As Object, e As EventArgs) Handles cbSklasiste.CheckedChanged
        panSkladiste.Visible = cbSklasiste.Checked

        If cbSklasiste.Checked And m_FORM_LOADED Then
            btnListaSkladista_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnListaSkladista_Click(sender As Object, e As EventArgs) Handles btnListaSkladista.Click
        Try
            Dim objItem As New frm_RM_SkladisteLista(True, 3)
            If objItem.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not objItem.grdItems.ActiveRow Is Nothing Then
                    ' The filter is updated only when the chosen SKL_ID differs from the stored
                    ' one. Picking the same warehouse again leaves the name and label as they are.
                    ' The comparison is made against the untyped value returned by GetValue.
                    If Not m_Filter.SKLADISTE_ID = mod_Global.GetValue(objItem.grdItems.ActiveRow, "SKL_ID") Then
                        m_Filter.SKLADISTE = CStr(mod_Global.GetValue(objItem.grdItems.ActiveRow, "SKL_NAME"))
                        m_Filter.SKLADISTE_ID = CInt(mod_Global.GetValue(objItem.grdItems.ActiveRow, "SKL_ID"))

                        lblSkladiste.Text = m_Filter.SKLADISTE
                    End If
                End If
            End If


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
