' Event handlers of a form that lists warehouse document items grouped by article and lets the
' user narrow, inspect, change, export and print that list. Picker dialogs write their choices
' into the shared m_Filter, such as company, second company, document type, warehouse, article,
' group, main group and seller order, and show them in labels. Each checkbox shows its panel and,
' once m_FORM_LOADED is set, opens the matching picker. btnFind runs SetFilter, hands m_Filter to
' frm_BASE_DB_Get, stores the result in M_DT_RES and binds it to grdItems. Add, delete, detail,
' export, print and OK then work on that grid or table, and add and delete call btnFind again to
' reload.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language

Imports DRATATO.mod_Functions

Partial Public Class frm_RM_IZV_RekapUI_GrupiranoPoArtiklu
    Inherits System.Windows.Forms.Form

    'Rad sa filterom

    Public Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' Other handlers in this file also call this after a change, with Nothing arguments, so
        ' the grid is reloaded with the same m_Filter. SetFilter runs first, so the filter passed
        ' to the query reflects its work.
        Try

            ' PRIKAZ PODATAKA O ZADANOM PARTNERU
            SetFilter()

            ' The query runs inside a modal dialog. SetAction chooses what it does by the number
            ' it is given and receives the current m_Filter, and after ShowDialog returns, isOK,
            ' ResObj and m_bw_ErrMess carry the outcome.
            Dim PROCESS_CLASS As New frm_BASE_DB_Get
            PROCESS_CLASS.SetAction(617, m_Filter)
            PROCESS_CLASS.ShowDialog()

            ' On success the result is kept in M_DT_RES, which btnPrint reads later, as well as
            ' being bound to the grid. On failure only the error text is shown, and the grid keeps
            ' whatever it showed before.
            If PROCESS_CLASS.isOK Then
                M_DT_RES = PROCESS_CLASS.ResObj
                grdItems.DataSource = M_DT_RES
                lblResult.Text = m_FilterIspis

                ' GetFilteredInNonGroupByRows counts only rows that pass the grid's current column
                ' filters and are not group-by header rows.
                grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
                Me.ActiveControl = grdItems
                ' Expands every group so the grouped rows are visible right after each search.
                btnExpand_Click(Nothing, Nothing)
            Else
                MessageBox.Show(PROCESS_CLASS.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            PROCESS_CLASS.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds a new warehouse document. Two guards come first: a closed year and a user without
    ''' warehouse rights both stop before any dialog opens. The new document uses the type picked in
    ''' the list dialog and the warehouse already set in m_Filter.SKLADISTE_ID.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Try

            ' PROVJERA ZAKLJUCAVANJA PRODAJNE GODINE --------------------------------------------------------------------
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If
            ' -----------------------------------------------------------------------------------------------------------

            ' PROVJERA NIVOA KORISNIČKE SIGURNOSTI ----------------------------------------------------------------------
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If
            ' ----------------------------------------------------------------------------------------------------------

            Dim DIALOG As frm_RM_DOKUMENTI_Lista
            ' Defaults to False, so a cancelled dialog or a creation that returns False leaves the
            ' grid unreloaded.
            Dim REFRESH_VIEW As Boolean

            ' The inner Try reports errors from the dialog or from document creation. The outer
            ' one covers the guard checks, and both show the message the same way.
            Try

                ' PROVJERA DOSTUPNOSTI ---------------------------------------------------------------------------------
                DIALOG = New frm_RM_DOKUMENTI_Lista(True, m_TipSkaldista, 0)
                If DIALOG.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Otvaranje processor klase i prihvatanje dokumenta
                    If mod_Functions.NewSkladisniDokument(DIALOG.CHOSED_ID, Nothing, Nothing, Nothing, m_Filter.SKLADISTE_ID, Nothing) Then
                        REFRESH_VIEW = True
                    End If

                    If REFRESH_VIEW Then
                        btnFind_Click(Nothing, Nothing)
                    End If

                End If

            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the detail form for the article in the active row by borrowing m_Filter. The article
    ''' id and name are swapped in, the detail form gets the whole filter, and the previous values
    ''' are put back afterwards, so the main search filter stays as it was. For example, a filter
    ''' holding article 0 and a row with ART_ID 42 gives the detail form 42, and the filter holds 0
    ''' again after it closes.
    ''' </summary>
    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail.Click

        Dim PREV_ART_ID As Integer
        Dim PREV_ART As String

        Try ' DETALJ ARTIKL REKAPITULACIJE SKLADIŠNIH DOKUMENATA

            If grdItems.ActiveRow IsNot Nothing Then

                Dim ART_ID As Integer = CInt(mod_Global.GetValue(grdItems.ActiveRow, "ART_ID"))

                ' Rows whose ART_ID is not positive open nothing.
                If ART_ID > 0 Then
                    PREV_ART_ID = m_Filter.ARTIKL_ID
                    PREV_ART = m_Filter.ARTIKL
                    m_Filter.ARTIKL_ID = ART_ID
                    m_Filter.ARTIKL = CStr(mod_Global.GetValue(grdItems.ActiveRow, "ART_NAZIV"))
                    ' Prikaz detalja rekapitulacije skladišnih dokumata po artiklima
                    Dim FORM As New frm_RM_IZV_RekapSklDocPoArtiklima(m_Filter, False, 3, False)
                    FORM.ShowDialog()
                    FORM.Dispose()
                    m_Filter.ARTIKL_ID = PREV_ART_ID
                    m_Filter.ARTIKL = PREV_ART
                End If

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the warehouse document of the active row, identified by its SDZ_ID, and then reloads
    ''' the list. The rights check runs only when a row is active, and the delete needs a Yes
    ''' answer. Errors here are passed through GetErrorMessage instead of SHOW_EXCEPTION_MESSAGE.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Try

            If grdItems.ActiveRow IsNot Nothing Then
                ' PROVJERA NIVOA KORISNIČKE SIGURNOSTI ----------------------------------------------------------------------
                If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE Then
                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Exit Sub
                End If
                ' ----------------------------------------------------------------------------------------------------------

                If MessageBox.Show("Jeste li sigurni da želite brisati odabranu stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim SDZ_ID As Integer = CInt(mod_Global.GetValue(grdItems.ActiveRow, "SDZ_ID"))
                    Dim mFORM As New RM_Document(SDZ_ID)
                    mFORM.Delete()
                    btnFind_Click(Nothing, Nothing)
                End If
            End If


        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the company filter. The fields change only for an OK result with a positive id, so
    ''' cancelling keeps the earlier choice in both m_Filter and the label.
    ''' </summary>
    Private Sub btnListComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListComp.Click

        Try

            Dim DIALOG As New frm_BASE_CompanyList(1, True, False)
            If DIALOG.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If DIALOG.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName = DIALOG.CHOSED_COMPANY_NAME
                    lblCompany.Text = DIALOG.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID = DIALOG.CHOSED_COMPANY_ID
                End If
            End If
            DIALOG.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' A click on the label opens company details only after a company has been chosen, meaning its
    ''' id is greater than 0.
    ''' </summary>
    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Try

            ' PROVJERA ODABRANOG PARTNERA --------------------------------------------------------------------------------
            If m_Filter.CompanyID > 0 Then ShowCompanyDetail(m_Filter.CompanyID)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same as lblCompany_Click, but for the second company held in NO_COMPANY_ID.
    ''' </summary>
    Private Sub lblCompany2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany2.Click
        Try

            ' PROVJERA ODABRANOG PARTNERA --------------------------------------------------------------------------------
            If m_Filter.NO_COMPANY_ID > 0 Then ShowCompanyDetail(m_Filter.NO_COMPANY_ID)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Both export buttons share this handler. Without export rights it returns silently, and
    ''' cancelling the save dialog also ends it. The sheet gets the filter description in its first
    ''' cell, and the grid follows below it.
    ''' </summary>
    Private Sub btnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click, btnExportExcel2.Click

        Try

            ' PROVJERA PRAVA EXPORTA PODATAKA U EXCELL -------------------------------------------------------------------
            If Not G_Korisnik_Logged.CanExportToExcell Then Exit Sub

            ' SELEKTIRANJE IZLAZNOG FILE-a ZA EXCELL ---------------------------------------------------------------------
            Dim SFD As New SaveFileDialog
            With SFD
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With
            Dim FileName As String
            If SFD.ShowDialog = Windows.Forms.DialogResult.OK Then
                FileName = SFD.FileName
            Else
                Exit Sub
            End If


            ' KREIRANJE DOKUMENTA ----------------------------------------------------------------------------------------
            Dim ExcelWorkBook As Infragistics.Documents.Excel.Workbook
            Dim SheetSP As Infragistics.Documents.Excel.Worksheet
            ExcelWorkBook = New Infragistics.Documents.Excel.Workbook
            SheetSP = ExcelWorkBook.Worksheets.Add("Prodajni nalozi")

            ' Row 0, cell 0 holds the title text from m_FilterIspis, styled in dark blue and
            ' enlarged.
            SheetSP.Rows(0).Cells(0).CellFormat.Font.Color = Drawing.Color.DarkBlue
            SheetSP.Rows(0).Cells(0).CellFormat.Font.Height = 300
            SheetSP.Rows(0).Cells(0).Value = m_FilterIspis

            ' Export starts at row 1, column 0, so the grid data begins directly under the title
            ' row.
            UltraGridExcelExporter1.Export(Me.grdItems, SheetSP, 1, 0)


            ExcelWorkBook.Save(FileName)

            ' Resets the cursor to the default before asking the user; the error path resets it as
            ' well.
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default

            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & FileName & vbNewLine & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                ' Otvaranje dokumenta
                Dim Proc As New System.Diagnostics.Process
                ' StartInfo.FileName is the saved workbook itself, so Start opens it through the
                ' shell with whatever application is associated with the file type. The argument
                ' string quotes the path and appends /e.
                Proc.StartInfo.Arguments = """" & FileName & """ /e"
                Proc.StartInfo.FileName = FileName
                Proc.Start()
            End If

        Catch ex As Exception
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

    End Sub

    Private Sub lblTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTitle.Click

    End Sub

    ''' <summary>
    ''' Checking shows the panel, and once the form has loaded it opens the picker straight away.
    ''' Before m_FORM_LOADED is set, a change only toggles visibility, with no dialog. Unchecking
    ''' only hides the panel; the m_Filter fields keep their values.
    ''' </summary>
    Private Sub chkDokument_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDokument.CheckedChanged
        panDokument.Visible = cbDokument.Checked
        If cbDokument.Checked And m_FORM_LOADED Then btnListDokument_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Unlike btnAdd, which passes m_TipSkaldista, this list is opened with the fixed type 3. A
    ''' choice is kept only when its id is positive.
    ''' </summary>
    Private Sub btnListDokument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListDokument.Click

        Try
            Dim DIALOG As New frm_RM_DOKUMENTI_Lista(True, 3, 0)
            If DIALOG.ShowDialog = Windows.Forms.DialogResult.OK Then
                If DIALOG.CHOSED_ID > 0 Then
                    m_Filter.DOKUMENT_ID = DIALOG.CHOSED_ID
                    m_Filter.DOKUMENT = DIALOG.CHOSED_NAME
                    lblDokument.Text = m_Filter.DOKUMENT
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Used when this form acts as a picker for a caller. It returns the active row's SDZ_ID and
    ''' SDZ_LABEL plus the collection of selected rows. Setting DialogResult closes the modal form,
    ''' while with no active row nothing happens and the form stays open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try

            If grdItems.ActiveRow IsNot Nothing Then
                CHOSED_ID = CInt(mod_Global.GetValue(grdItems.ActiveRow, "SDZ_ID"))
                CHOSED_NAME = CStr(mod_Global.GetValue(grdItems.ActiveRow, "SDZ_LABEL"))
                CHOSED_ROWS = grdItems.Selected.Rows
                DialogResult = Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Works like btnListComp_Click but fills the NO_COMPANY fields and lblCompany2, which
    ''' lblCompany2_Click reads.
    ''' </summary>
    Private Sub btnListComp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListComp2.Click
        Try

            Dim DIALOG As New frm_BASE_CompanyList(1, True, False)
            If DIALOG.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If DIALOG.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.NO_COMPANY = DIALOG.CHOSED_COMPANY_NAME
                    lblCompany2.Text = DIALOG.CHOSED_COMPANY_NAME
                    m_Filter.NO_COMPANY_ID = DIALOG.CHOSED_COMPANY_ID
                End If
            End If
            DIALOG.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same checkbox pattern as chkDokument_CheckedChanged, for the second company panel.
    ''' </summary>
    Private Sub cbCompany2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCompany2.CheckedChanged
        panCompany2.Visible = cbCompany2.Checked
        If cbCompany2.Checked And m_FORM_LOADED Then btnListComp2_Click(Nothing, Nothing)
    End Sub

    Private Sub btnIzvoz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim Form As New frm_EXPORT_RekapSklDoc(m_Filter, False, 3)
            Form.ShowDialog()
            Form.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the seller order list with a new BASE_FILTER that has user 0, an empty user name and
    ''' the payment option set to index 1. Instead of using m_Filter, it copies the dialog's chosen
    ''' id and name into m_Filter only when the dialog has an active row.
    ''' </summary>
    Private Sub btnSO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSO.Click
        Try
            Dim filterSO As New BASE_FILTER
            filterSO.KorisnikID = 0
            filterSO.Korisnik = ""
            filterSO.IS_PLACANJE = True
            filterSO.PLACANJE_INDEX = 1
            Dim DIALOG As New frm_FIN_SellerOrderList_Administration(filterSO, True)
            If DIALOG.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If DIALOG.grdItems.ActiveRow IsNot Nothing Then
                    m_Filter.SO_ID = DIALOG.CHOSED_ID
                    m_Filter.SO_LABEL = DIALOG.CHOSED_NAME
                    lblSO.Text = DIALOG.CHOSED_NAME
                End If
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same checkbox pattern as the other filter checkboxes, for the seller order panel.
    ''' </summary>
    Private Sub cbSO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSO.CheckedChanged
        panSO.Visible = cbSO.Checked
        If cbSO.Checked And m_FORM_LOADED Then btnSO_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same checkbox pattern as the other filter checkboxes, for the warehouse panel.
    ''' </summary>
    Private Sub cbSklasiste_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSklasiste.CheckedChanged
        panSkladiste.Visible = cbSklasiste.Checked
        If cbSklasiste.Checked And m_FORM_LOADED Then btnListaSkladista_Click_1(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Sets the warehouse filter from the active row of the warehouse list, opened with type 3. The
    ''' fields are written only when SKL_ID differs from the current SKLADISTE_ID. For example,
    ''' current 5 and a chosen 5 change nothing, while a chosen 7 updates the name, the id and the
    ''' label.
    ''' </summary>
    Private Sub btnListaSkladista_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListaSkladista.Click

        Try

            ' Prikaz dokumenata po skladistima
            Dim DIALOG As New frm_RM_SkladisteLista(True, 3)
            If DIALOG.ShowDialog = Windows.Forms.DialogResult.OK Then
                If DIALOG.grdItems.ActiveRow IsNot Nothing Then
                    If Not m_Filter.SKLADISTE_ID = GetValue(DIALOG.grdItems.ActiveRow, "SKL_ID") Then
                        m_Filter.SKLADISTE = CStr(GetValue(DIALOG.grdItems.ActiveRow, "SKL_NAME"))
                        m_Filter.SKLADISTE_ID = CInt(GetValue(DIALOG.grdItems.ActiveRow, "SKL_ID"))
                        lblSkladiste.Text = m_Filter.SKLADISTE
                    End If
                End If
            End If
            DIALOG.Dispose()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the article filter from the active row of the article list. ART_NAZIV goes to both
    ''' m_Filter.ARTIKL and the label, and ART_ID goes to ARTIKL_ID.
    ''' </summary>
    Private Sub btnListArtikli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListArtikli.Click

        Try
            Dim DIALOG As New frm_FIN_ArticleList(True)
            If DIALOG.ShowDialog = Windows.Forms.DialogResult.OK Then
                If DIALOG.grdItems.ActiveRow IsNot Nothing Then
                    m_Filter.ARTIKL = CStr(GetValue(DIALOG.grdItems.ActiveRow, "ART_NAZIV"))

                    lblArtikl.Text = CStr(GetValue(DIALOG.grdItems.ActiveRow, "ART_NAZIV"))
                    m_Filter.ARTIKL_ID = CInt(GetValue(DIALOG.grdItems.ActiveRow, "ART_ID"))

                End If
            End If
            DIALOG.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same checkbox pattern as the other filter checkboxes, for the article panel.
    ''' </summary>
    Private Sub cbArtikal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbArtikal.CheckedChanged
        panArtical.Visible = cbArtikal.Checked
        If cbArtikal.Checked And m_FORM_LOADED Then btnListArtikli_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Collapses all grouped rows. Errors show in a message box whose title comes through
    ''' SetControlStatic.
    ''' </summary>
    Private Sub btnColapse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColapse.Click

        Try
            grdItems.Rows.CollapseAll(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Also called by btnFind_Click after each successful search, so results always appear
    ''' expanded.
    ''' </summary>
    Private Sub btnExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpand.Click

        Try
            grdItems.Rows.ExpandAll(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Same checkbox pattern as the other filter checkboxes, for the article group panel.
    ''' </summary>
    Private Sub cbGrupaArtikala_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGrupaArtikala.CheckedChanged
        panGroup.Visible = cbGrupaArtikala.Checked
        If cbGrupaArtikala.Checked And m_FORM_LOADED Then btnListGrupe_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Fills the group filter from the AG_ID and AG_NAME columns of the active row in the group
    ''' list.
    ''' </summary>
    Private Sub btnListGrupe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListGrupe.Click

        Try

            Dim DIALOG As New frm_FIN_ArtikalGrupaLista(True)
            If DIALOG.ShowDialog = Windows.Forms.DialogResult.OK Then
                If DIALOG.grdItems.ActiveRow IsNot Nothing Then
                    m_Filter.GROUP_ID = CInt(GetValue(DIALOG.grdItems.ActiveRow, "AG_ID"))
                    m_Filter.GROUP = CStr(GetValue(DIALOG.grdItems.ActiveRow, "AG_NAME"))
                    lblGrupa.Text = m_Filter.GROUP
                End If
            End If
            DIALOG.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Toggles the grid's own column filtering, a view filter that m_Filter does not hold.
    ''' FILTER_ACTIVE flips first and then decides the branch. Both branches set the same operator
    ''' and filter-row UI, so only AllowRowFiltering and the button image differ. Turning it off
    ''' also clears the column filters of every band, so rows hidden by them show again.
    ''' </summary>
    Private Sub btnFilter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFilter.Click

        Try
            FILTER_ACTIVE = Not FILTER_ACTIVE
            If FILTER_ACTIVE Then
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
                ' Postavljanje grida
                Me.grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                Me.grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                Me.grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            Else
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER
                ' Postavljanje grida
                Me.grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                Me.grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                Me.grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
                'Ciscenje filtera
                Dim band As Infragistics.Win.UltraWinGrid.UltraGridBand
                For Each band In Me.grdItems.DisplayLayout.Bands
                    band.ColumnFilters.ClearAllFilters()
                Next
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Fills the main group filter from the chosen id and name of the general item list dialog.
    ''' </summary>
    Private Sub btnListNadGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListNadGroups.Click
        Try

            Dim DIALOG As New frm_ITEM_LIST(True, 4, True, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If DIALOG.ShowDialog = Windows.Forms.DialogResult.OK Then
                If DIALOG.grdItems.ActiveRow IsNot Nothing Then
                    m_Filter.GROUP_MAIN_ID = DIALOG.CHOSED_ID
                    m_Filter.GROUP_MAIN = DIALOG.CHOSED_NAME
                    lblNadGrupa.Text = DIALOG.CHOSED_NAME
                End If
            End If
            DIALOG.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same checkbox pattern as the other filter checkboxes, for the main group panel.
    ''' </summary>
    Private Sub cbGroupMain_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGroupMain.CheckedChanged
        panArtGroupMain.Visible = cbGroupMain.Checked
        If cbGroupMain.Checked And m_FORM_LOADED Then btnListNadGroups_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Prints M_DT_RES, the table of the last search, with m_FilterIspis as its description, and
    ''' refuses an empty table. My.Settings.ShowReportPreview chooses between showing the report in
    ''' a preview dialog and sending it straight to the printer.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try

            If M_DT_RES.Rows.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If

            Dim IS_PRODAJA As Boolean
            If m_Filter.DOKUMENT_ID = 1 Then
                IS_PRODAJA = True
            Else
                IS_PRODAJA = False
            End If

            If My.Settings.ShowReportPreview Then

                ' ################################################### PRINT SA PRETPREGLEDOM
                Dim FORM As New frm_Report
                ' In the preview path the report is built into the viewer's own LocalReport, and
                ' the dialog shows it.
                FORM.Print_IZVJESTAJ_REKAPITULACIJA_ULAZA_IZLAZA_GROUP_ARTIKAL_PARTNER(FORM.rptViewer.LocalReport, M_DT_RES, m_FilterIspis)
                FORM.ShowDialog()
                FORM.Dispose()

            Else

                ' ################################################### DIREKTNI PRINT BEZ PRETPREGLEDA
                Dim LOCAL_REPORT As New Microsoft.Reporting.WinForms.LocalReport
                Dim PRINT_CLASS As New frm_Report
                PRINT_CLASS.Print_IZVJESTAJ_REKAPITULACIJA_ULAZA_IZLAZA_GROUP_ARTIKAL_PARTNER(LOCAL_REPORT, M_DT_RES, m_FilterIspis)

                Dim PrintClass As New DRATATO.BASE_PrintReport
                PrintClass.PrintReport(LOCAL_REPORT, 1, "", "")
                PRINT_CLASS.Dispose()

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

End Class
