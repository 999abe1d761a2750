' Manages the article grid of the service operation form and the buttons and menus around it. Rows
' reach m_dtDataSource from a catalog article (AddArticleToGrid) or from the item dialog, and both
' paths fill the same columns. Edits go through the active grid row's cells. Deletes only set the
' DELETED flag. The grid is shown in OutlookGroupBy style: group rows built from IS_USLUGA get a
' label, and a fixed footer sums TOTAL_VPC. A BackgroundWorker counts files in the operation's and
' the norm article's document folders, and its completion handler recolours the two document
' buttons. When m_mode is 2, editing, deleting and clearing linked fields are all blocked.
Imports DRATATO
Imports DRATATO.mod_Global

Partial Public Class frm_SER_OPERACIJA
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Picks a technology from frm_ITEM_LIST, called with the fixed type value 10, and copies its
    ''' name, ID and two hourly prices into the form. The list's STROJ_COUNT column then decides how
    ''' the machine fields are handled.
    ''' </summary>
    Private Sub btnListTehnologies_Click(sender As System.Object, e As System.EventArgs) Handles btnListTehnologies.Click

        Try
            Dim iType As Integer = 10
            Using frm As New frm_ITEM_LIST(True, iType, False, 550)
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' A chosen ID of 0 or below counts as no choice, so nothing on the form
                    ' changes.
                    If frm.CHOSED_ID > 0 Then
                        lblTehnology.Text = frm.CHOSED_NAME
                        m_OPERACIJA.TEH_ID = frm.CHOSED_ID

                        ' CHOSED_IZNOS fills the worker's VPC hourly rate and CHOSED_IZNOS_2 fills
                        ' the worker's NC hourly rate.
                        neSatVPC_Radnik.Value = frm.CHOSED_IZNOS
                        neSAT_NC_RADNIK.Value = frm.CHOSED_IZNOS_2

                        ' Reads from the list form's active row after the dialog has closed, so
                        ' that row must still be the one the user picked.
                        Dim iCount As Integer = GetValue(frm.grdItems.ActiveRow, "STROJ_COUNT")
                        If iCount > 0 Then
                            M_HAVE_STROJ = True
                            ' Only when there is exactly one machine is it loaded and prefilled
                            ' (name, purchase and VPC hourly prices, STROJ_ID). With two or more,
                            ' only M_HAVE_STROJ is set.
                            If iCount = 1 Then
                                Dim iStrojID As Integer = GetValue(frm.grdItems.ActiveRow, "TS_STROJ_ID")
                                Dim oStroj As New SER_STROJEVIOPREMA(iStrojID)
                                lblPlanedStroj.Text = oStroj.SO_NAZIV
                                neSatNABAVA_Stroj.Value = oStroj.SO_PRICE_SAT_NABAVA
                                neSatVPC_Stroj.Value = oStroj.SO_PRICE_SAT_VPC
                                m_OPERACIJA.STROJ_ID = oStroj.SO_ID
                            End If
                        Else
                            ' Only the flag is reset here. A machine label, its prices and
                            ' STROJ_ID set by an earlier pick are left as they were.
                            M_HAVE_STROJ = False
                        End If
                    End If
                End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Metoda koja dodaje Artikal u Grid. Naknadno na tu stavku se moze raditi Zaliha ili Narudzba
    ''' </summary>
    Public Sub AddArticleToGrid(iID As Integer, dCount As Double)

        Try
            Dim oArt As New FIN_Artical(iID)
            ' NewRow creates a detached row; it is appended to the table only after all the
            ' assignments below have filled it.
            Dim Row As DataRow = m_dtDataSource.NewRow

            ' ID 0 is written on every row added on this form, both here and in the dialog path.
            Row("ID") = 0
            Row("IS_USLUGA") = oArt.IS_USLUGA
            Row("NAZIV") = oArt.NAZIV
            ' OPIS gets the article name as well, because the catalog record supplies no separate
            ' description here.
            Row("OPIS") = oArt.NAZIV
            Row("ARTIKAL_ID") = oArt.ArticleID
            Row("CODE") = oArt.SIFRA
            Row("QUANTITY") = dCount
            Row("RABAT") = 0
            Row("JED_MJERE") = oArt.MJERA
            Row("DESCRIPTION_ADDITIONAL") = ""
            Row("DELETED") = False
            ' DELETE only holds the text shown in the row. DELETED is the flag that the delete
            ' handler sets.
            Row("DELETE") = "BRIŠI"

            Row("NC") = oArt.PRICE_NABAVA
            Row("PRICE") = oArt.PRICE
            Row("PRICE_RABAT") = oArt.PRICE
            ' Multiplies the two values just stored and rounds to 2 decimals. For example,
            ' quantity 3 at price 10.556 gives 31.668, stored as 31.67.
            Row("TOTAL_VPC") = RoundDecimal(Row("QUANTITY") * Row("PRICE_RABAT"), 2)

            Row("PDV") = oArt.TAX_value
            Row("PDV_ID") = oArt.TAXES_ID

            m_dtDataSource.Rows.Add(Row)

            ' Focus returns to the add button. ExpandAll reopens the group rows, which the added
            ' row can otherwise leave collapsed.
            ActiveControl = btnAddMaterijal
            grdStavke.Rows.ExpandAll(True)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the item dialog for the current operation in mode 3. The grid changes only if the
    ''' dialog reports ISChanged, and the row is then filled from the dialog's m_Imput_Operacija_AI.
    ''' </summary>
    Private Sub btnAddMaterijal_Click(sender As System.Object, e As System.EventArgs) Handles btnAddMaterijal.Click
        Try
            Using C As New frm_SER_NALOG_ITEM_VPC(m_OPERACIJA)

                C.SetMode(3)
                C.ShowDialog()

                If C.ISChanged Then
                    ISChanged = True

                    ' Rows.Add with no arguments creates and appends the row at once, so it is
                    ' already in the table while the assignments below fill it.
                    Dim Row As DataRow = m_dtDataSource.Rows.Add

                    Row("ID") = 0
                    Row("IS_USLUGA") = C.m_Imput_Operacija_AI.ARTICAL_IS_USLUGA
                    Row("NAZIV") = C.m_Imput_Operacija_AI.ARTIKAL
                    Row("OPIS") = C.m_Imput_Operacija_AI.ARTIKAL_OPIS
                    Row("ARTIKAL_ID") = C.m_Imput_Operacija_AI.ArticleID
                    Row("PDV_ID") = C.m_Imput_Operacija_AI.TAX_ID
                    Row("CODE") = C.m_Imput_Operacija_AI.SIFRA
                    Row("QUANTITY") = C.m_Imput_Operacija_AI.COUNT
                    Row("RABAT") = 0
                    Row("JED_MJERE") = C.m_Imput_Operacija_AI.ARTIKAL_MJERA
                    Row("DESCRIPTION_ADDITIONAL") = ""
                    Row("DELETED") = False
                    Row("DELETE") = "BRIŠI"

                    Row("NC") = C.m_Imput_Operacija_AI.NC
                    Row("PRICE") = C.m_Imput_Operacija_AI.PRICE
                    Row("PRICE_RABAT") = C.m_Imput_Operacija_AI.PRICE
                    ' Uses the dialog's COUNT directly rather than the QUANTITY value. Both hold
                    ' the same number, rounded to 2 decimals as in AddArticleToGrid.
                    Row("TOTAL_VPC") = RoundDecimal(C.m_Imput_Operacija_AI.COUNT * Row("PRICE_RABAT"), 2)

                    Row("PDV") = C.m_Imput_Operacija_AI.TAX_VALUE
                    Row("PDV_ID") = C.m_Imput_Operacija_AI.TAX_ID

                    ' The two extra code columns are filled on this path, and cbDodatneSifre
                    ' decides whether the grid shows them.
                    Row("ART_MANUFACTURER_CODE") = C.m_Imput_Operacija_AI.ART_MANUFACTURER_CODE
                    Row("ART_SIFRA_DOBAVLJACA") = C.m_Imput_Operacija_AI.ART_SIFRA_DOBAVLJACA

                    ActiveControl = btnAddMaterijal
                End If
            End Using
            ' Runs even when the dialog was closed without a change, so the groups end up expanded
            ' either way.
            grdStavke.Rows.ExpandAll(True)

        Catch ex As Exception
            ' Errors here appear as an information box rather than through SHOW_EXCEPTION_MESSAGE.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Edits the active row through the item dialog. It is refused in mode 2 and skipped when the
    ''' row has no ARTIKAL_ID. The dialog is preloaded from a SER_OperacijaArticleItem built from
    ''' that grid row.
    ''' </summary>
    Private Sub btnDetail_Click_1(sender As System.Object, e As System.EventArgs) Handles btnDetail.Click
        Try
            If grdStavke.ActiveRow IsNot Nothing Then

                If m_mode = 2 Then
                    MessageBox.Show("Za izmjenu stavkle kliknite na 'Izmjeni'!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                Dim iID As Integer = GetValue(grdStavke.ActiveRow, "ARTIKAL_ID")
                ' An ARTIKAL_ID of 0 ends the edit silently, with no message.
                If iID = 0 Then Exit Sub
                Dim oIzlazArtikal As New SER_OperacijaArticleItem(grdStavke.ActiveRow)

                Using frm As New frm_SER_NALOG_ITEM_VPC(m_OPERACIJA)
                    frm.LoadData(oIzlazArtikal)
                    frm.ShowDialog()

                    If frm.ISChanged Then
                        ISChanged = True
                        ISChanged = True
                        ' The edit writes to the grid cells, not to the DataRow directly. IS_USLUGA is
                        ' rewritten, so the row moves to the group of the chosen article.
                        With grdStavke.ActiveRow

                            .Cells("IS_USLUGA").Value = frm.m_Imput_Operacija_AI.ARTICAL_IS_USLUGA
                            .Cells("NAZIV").Value = frm.m_Imput_Operacija_AI.ARTIKAL
                            .Cells("OPIS").Value = frm.m_Imput_Operacija_AI.ARTIKAL_OPIS
                            .Cells("ARTIKAL_ID").Value = frm.m_Imput_Operacija_AI.ArticleID
                            .Cells("PDV_ID").Value = frm.m_Imput_Operacija_AI.TAX_ID
                            .Cells("CODE").Value = frm.m_Imput_Operacija_AI.SIFRA
                            .Cells("QUANTITY").Value = frm.m_Imput_Operacija_AI.COUNT
                            ' Every edit resets the discount to 0, so PRICE_RABAT again equals
                            ' PRICE.
                            .Cells("RABAT").Value = 0
                            .Cells("JED_MJERE").Value = frm.m_Imput_Operacija_AI.ARTIKAL_MJERA
                            ' Unlike both add paths, which write an empty string, an edit copies
                            ' the article description into DESCRIPTION_ADDITIONAL.
                            .Cells("DESCRIPTION_ADDITIONAL").Value = frm.m_Imput_Operacija_AI.ARTIKAL_OPIS
                            .Cells("DELETED").Value = False
                            .Cells("DELETE").Value = "BRIŠI"

                            .Cells("NC").Value = frm.m_Imput_Operacija_AI.NC
                            .Cells("PRICE").Value = frm.m_Imput_Operacija_AI.PRICE


                            .Cells("PRICE_RABAT").Value = frm.m_Imput_Operacija_AI.PRICE
                            ' Reads PRICE_RABAT back from the cell set just above and rounds the
                            ' product to 2 decimals, the same rule as in AddArticleToGrid.
                            .Cells("TOTAL_VPC").Value = RoundDecimal(frm.m_Imput_Operacija_AI.COUNT * .Cells("PRICE_RABAT").Value, 2)

                            .Cells("PDV").Value = frm.m_Imput_Operacija_AI.TAX_VALUE
                            .Cells("PDV_ID").Value = frm.m_Imput_Operacija_AI.TAX_ID
                        End With

                        ActiveControl = grdStavke

                        grdStavke.Rows.ExpandAll(True)
                    End If
                End Using
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Offers three choices: mark the selected row, mark all rows, or cancel (option 3). In mode 2
    ''' a chosen delete is ignored without any message. Rows are never removed from m_dtDataSource;
    ''' only DELETED becomes True.
    ''' </summary>
    Private Sub btnDelete_Click_1(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        Try
            Dim C As New DRATATO.frm_BASE_ChoseFORM(True)
            C.ADD_OPTION(1, "Brisanje odabrane stavke", 0)
            C.ADD_OPTION(2, "Brisanje svih stavki", 0)
            C.ADD_OPTION(3, "Odustani", 0)

            If C.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not C.OptionChosed = 3 Then

                    If Not m_mode = 2 Then

                        If C.OptionChosed = 1 Then
                            If grdStavke.ActiveRow IsNot Nothing Then
                                ' This writes through the grid cell, so UpdateData is called to
                                ' commit it to the bound DataRow.
                                grdStavke.ActiveRow.Cells("DELETED").Value = True
                                ISChanged = True
                                ActiveControl = grdStavke
                                grdStavke.UpdateData()
                            End If

                        ElseIf C.OptionChosed = 2 Then
                            ' Writes the flag straight into every DataRow, including rows already
                            ' flagged.
                            For i As Integer = 0 To m_dtDataSource.Rows.Count - 1
                                m_dtDataSource.Rows(i).Item("DELETED") = True
                            Next

                            ISChanged = True
                            ActiveControl = grdStavke
                            grdStavke.UpdateData()
                        End If

                    End If
                End If
            End If
            ' Runs whatever option was chosen, cancel included.
            grdStavke.Rows.ExpandAll(True)

        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' A cell button in the NAZIV column opens the detail view of the article whose ARTIKAL_ID is
    ''' in the active row.
    ''' </summary>
    Private Sub grdStavke_ClickCellButton(sender As System.Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try
            If grdStavke.ActiveRow IsNot Nothing Then
                If e.Cell.Column.Key = "NAZIV" Then
                    Dim iArtikalID As Integer = GetValue(grdStavke.ActiveRow, "ARTIKAL_ID")
                    ShowArticalDetail(iArtikalID)
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the caption of each group row made from IS_USLUGA: True becomes USLUGA and False
    ''' becomes ROBA.
    ''' </summary>
    Private Sub grdStavke_InitializeGroupByRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeGroupByRowEventArgs) Handles grdStavke.InitializeGroupByRow
        Try
            ' The value is converted to Boolean before the column key is checked. A group value
            ' that cannot convert throws, the empty Catch swallows it, and the grid's default
            ' caption stays.
            Dim bIS As Boolean = e.Row.Value
            If e.Row.Column.Key = "IS_USLUGA" Then
                Dim sValue As String
                If bIS = True Then sValue = "USLUGA" Else sValue = "ROBA"
                e.Row.Description = sValue
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Applies the grid look, the footer sum and the column setup. It runs from InitializeLayout
    ''' and again after the grid settings dialog closes with OK, so every step must be safe to
    ''' repeat.
    ''' </summary>
    Public Sub SetDataGridAppearence()
        Try
            '*********
            GridSettingsColors(grdStavke, True)
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 1
            grdStavke.DisplayLayout.Bands(0).GroupHeadersVisible = False

            grdStavke.DisplayLayout.GroupByBox.Hidden = True
            ' OutlookGroupBy style is what produces the group rows labelled in
            ' InitializeGroupByRow. With the GroupByBox hidden, the user has no drag area for
            ' changing the grouping.
            grdStavke.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
            grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Default
            grdStavke.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            grdStavke.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti

            'suma
            grdStavke.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed

            Dim sUkupno As String = "TOTAL_VPC"

            ' The summary is added only when no summary with this key exists yet and the TOTAL_VPC
            ' column is present. This stops a repeated call from adding the same key twice.
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(sUkupno) And grdStavke.DisplayLayout.Bands(0).Columns.Exists(sUkupno) Then

                grdStavke.DisplayLayout.Bands(0).Summaries.Add(sUkupno, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(sUkupno), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                ' Shows the sum with thousands grouping and two decimals in the current culture.
                ' For example, 12345.6 displays as 12,345.60 when grouping uses commas.
                grdStavke.DisplayLayout.Bands(0).Summaries(sUkupno).DisplayFormat = "{0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(sUkupno).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(sUkupno).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            '*********

            GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 90, 0, Infragistics.Win.HAlign.Left, Nothing, True, True)
            ' The last argument of each call comes from local settings, from the extra codes
            ' checkbox, or, for NC, PRICE and TOTAL_VPC alike, from the logged user's
            ' USR_CAN_VIEW_ARTICAL_NAB_PRICE flag. All of these are read at the moment of the
            ' call.
            GridSettingsColumns(grdStavke, "CODE", "Šifra", 80, 1,,, False, G_Postavke_LOCAL.Show_SIFRA)
            GridSettingsColumns(grdStavke, "ART_SIFRA_DOBAVLJACA", "Šifra dobavlača", 80, 2,,, False, cbDodatneSifre.Checked)
            GridSettingsColumns(grdStavke, "ART_MANUFACTURER_CODE", "Šifra proizvođača", 80, 3,,, False, cbDodatneSifre.Checked)
            GridSettingsColumns(grdStavke, "OPIS", "Opis", 90, 4,,, False, G_Postavke_LOCAL.Show_OPIS)
            GridSettingsColumns(grdStavke, "DESCRIPTION_ADDITIONAL", "Opis dodatni", 90, 5,,, False, G_Postavke_LOCAL.Show_OPIS_DODATNI)
            GridSettingsColumns(grdStavke, "JED_MJERE", "Jed. mjere", 60, 6)
            GridSettingsColumns(grdStavke, "IS_USLUGA", "Usluga", 60, 7)
            GridSettingsColumns(grdStavke, "NC", "NC", 50, 8, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Korisnik_Logged.USR_CAN_VIEW_ARTICAL_NAB_PRICE)
            GridSettingsColumns(grdStavke, "PRICE", "VPC", 50, 9, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Korisnik_Logged.USR_CAN_VIEW_ARTICAL_NAB_PRICE)
            GridSettingsColumns(grdStavke, "QUANTITY", "Količina", 50, 10, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "TOTAL_VPC", "Ukupno VP", 50, 11, Infragistics.Win.HAlign.Right, "#,##0.00", False, G_Korisnik_Logged.USR_CAN_VIEW_ARTICAL_NAB_PRICE)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Re-running the appearance setup on every layout initialisation keeps the settings after the
    ''' grid rebinds.
    ''' </summary>
    Private Sub grdStavke_InitializeLayout(sender As System.Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        SetDataGridAppearence()
    End Sub

    ''' <summary>
    ''' Opens the operation's document list. The SER_NALOZI_PATH database setting must be non-blank
    ''' first. After the list closes, CheckFiles recounts the files so the button reflects any
    ''' change.
    ''' </summary>
    Private Sub btnDokument_Click(sender As System.Object, e As System.EventArgs) Handles btnDokumentiOperacija.Click
        Try
            Dim sDOC_NALOZI_SERVIS As String = G_Postavke_DB.SER_NALOZI_PATH
            ' ***
            If sDOC_NALOZI_SERVIS.Trim = "" Then
                If MessageBox.Show("Nije postavljena staza za spremanje naloga." & vbNewLine & "Želite li otvoriti formu za administraciju?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim F As New frm_Admin_SYSTEM_SERVIS()
                    F.RefreshData()

                    F.ShowDialog()
                    F.Dispose()
                End If
                ' Exits even if the admin form has just set the path, so the user has to press the
                ' button again.
                Exit Sub
            End If
            ' ***

            Dim sPath As String = m_OPERACIJA.GetDocumentPath()
            ' An empty document path from the operation ends the action with no message.
            If sPath = "" Then Exit Sub

            Dim frm As New frm_Base_DocumentLista(sPath, True, True, False)
            frm.ShowDialog()
            frm.Dispose()
            CheckFiles()

        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.GetMessage("BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Starts a fresh BackgroundWorker on every call, so a count still running from an earlier call
    ''' does not cause an IsBusy error. The Handles clauses attach to whichever instance bwFileCount
    ''' holds.
    ''' </summary>
    Public Sub CheckFiles()
        Try
            bwFileCount = New System.ComponentModel.BackgroundWorker()
            bwFileCount.RunWorkerAsync()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs off the UI thread and touches no controls. It stores recursive file counts in
    ''' m_FileCount and m_FileCountArtical, which the completed handler reads. A count is updated
    ''' only when its folder exists, so a missing folder leaves the previous value. Errors are
    ''' swallowed.
    ''' </summary>
    Private Sub bwFileCount_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwFileCount.DoWork
        Try
            Dim sPath As String = m_OPERACIJA.GetDocumentPath()
            If System.IO.Directory.Exists(sPath) Then
                m_FileCount = System.IO.Directory.GetFiles(sPath, "*", System.IO.SearchOption.AllDirectories).Count()
            End If

            ' The article folder is counted only when the operation has a norm article ID above 0.
            If m_OPERACIJA.SN_NORM_ARTIKAL_ID > 0 Then
                Dim oArtikal As New FIN_Artical(m_OPERACIJA.SN_NORM_ARTIKAL_ID)
                sPath = oArtikal.GetDocumentPath

                If System.IO.Directory.Exists(sPath) Then
                    m_FileCountArtical = System.IO.Directory.GetFiles(sPath, "*", System.IO.SearchOption.AllDirectories).Count()
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Turns each document button green with the file count in its caption when the count is above
    ''' zero, and red with a plain caption otherwise.
    ''' </summary>
    Private Sub bwFileCount_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileCount.RunWorkerCompleted
        Try
            If m_FileCount > 0 Then
                btnDokumentiOperacija.Appearance.Image = My.Resources.LGH_GREEN
                btnDokumentiOperacija.Text = "Dokumenti operacija (" & m_FileCount.ToString & ")"
            Else
                btnDokumentiOperacija.Appearance.Image = My.Resources.LGH_RED
                btnDokumentiOperacija.Text = "Dokumenti operacija "
            End If

            If m_FileCountArtical > 0 Then
                btnDokumentiArtikal.Appearance.Image = My.Resources.LGH_GREEN
                btnDokumentiArtikal.Text = "Dokumenti artikal (" & m_FileCountArtical.ToString & ")"
            Else
                btnDokumentiArtikal.Appearance.Image = My.Resources.LGH_RED
                btnDokumentiArtikal.Text = "Dokumenti artikal "
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the text of the control on which the context menu was opened. Passing False means the
    ''' clipboard data is not kept after the application exits.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles KopirajToolStripMenuItem2.Click
        Try
            Dim menuItem As System.Windows.Forms.ToolStripMenuItem = DirectCast(sender, System.Windows.Forms.ToolStripMenuItem)
            Dim menu As System.Windows.Forms.ContextMenuStrip = DirectCast(menuItem.Owner, System.Windows.Forms.ContextMenuStrip)
            System.Windows.Forms.Clipboard.SetDataObject(menu.SourceControl.Text, False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears whichever linked field the context menu was opened on. The label is emptied and the
    ''' matching ID is set to 0; any other source control is ignored. This is blocked in mode 2.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        If m_mode = 2 Then
            Exit Sub
        End If

        Dim menuItem As System.Windows.Forms.ToolStripMenuItem = DirectCast(sender, System.Windows.Forms.ToolStripMenuItem)
        Dim menu As System.Windows.Forms.ContextMenuStrip = DirectCast(menuItem.Owner, System.Windows.Forms.ContextMenuStrip)

        If menu.SourceControl.Equals(lblParentOperacija) Then
            m_OPERACIJA.PARENT_OPERACIJA = 0
            lblParentOperacija.Text = ""

        ElseIf menu.SourceControl.Equals(lblUserAssigned) Then
            m_OPERACIJA.USER_ID = 0
            lblUserAssigned.Text = ""

        ElseIf menu.SourceControl.Equals(lblStatus) Then
            m_OPERACIJA.SNS_ID = 0
            lblStatus.Text = ""

        ElseIf menu.SourceControl.Equals(lblTehnology) Then
            ' Clearing the technology leaves the prices, the machine fields and M_HAVE_STROJ that
            ' the technology pick filled in unchanged.
            m_OPERACIJA.TEH_ID = 0
            lblTehnology.Text = ""

        ElseIf menu.SourceControl.Equals(lblPlanedStroj) Then
            m_OPERACIJA.STROJ_ID = 0
            lblPlanedStroj.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Reapplies the grid appearance only when the settings dialog closes with OK.
    ''' </summary>
    Private Sub btnGridSettings_Click(sender As System.Object, e As System.EventArgs) Handles btnGridSettings.Click
        Try
            Using frm As New frm_GRID_SETTINGS
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    SetDataGridAppearence()
                End If
            End Using

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
