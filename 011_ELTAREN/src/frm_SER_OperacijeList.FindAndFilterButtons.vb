' Lets the user search for operations and, when opened as a picker, return the chosen row to the
' caller. Filter check boxes show their panels and open picker dialogs, which write an ID and a
' display name into the shared m_Filter and into a label. btnFind_Click checks the date range,
' calls SetFilter and hands m_Filter to a modal frm_BASE_DB_Get. It then binds the returned table
' to grdItems through a new DataView. Grid layout is set in SetDataGridAppearence, and per-row
' icons and colours are set in grdItems_InitializeRow. btnOK_Click copies the active row into the
' CHOSED_ fields and closes the dialog with OK.
Imports System.IO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports DRATATO.mod_Global
Imports Infragistics.Documents.Excel
Imports DRATATO
Imports System.ComponentModel
Imports Infragistics.Win.Printing
Imports ELTAREN.mod_Functions

Partial Public Class frm_SER_OperacijeList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the StatusIco and Hitno Bitmap columns the first time it runs and only unhides them on
    ''' later runs, so it can be called again after each rebind. grdItems_InitializeRow writes
    ''' images into both columns. Band 0 columns such as SN_LABEL are addressed by key, so they must
    ''' already exist; if one is missing, the exception is caught and shown through
    ''' SHOW_EXCEPTION_MESSAGE.
    ''' </summary>
    Public Sub SetDataGridAppearence()
        Try

            GridSettingsColors(grdItems, True)

            ' Row selection is turned off and the default active-row and active-cell looks are
            ' cleared, so the current row is marked only by the bold font set next.
            grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
            grdItems.DisplayLayout.Override.ActiveRowAppearance = Nothing

            grdItems.DisplayLayout.Override.ActiveCellAppearance = Nothing
            grdItems.DisplayLayout.Override.ActiveRowAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdItems.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns


            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            If Not grdItems.DisplayLayout.Bands(0).Columns.Exists("StatusIco") Then
                grdItems.DisplayLayout.Bands(0).Columns.Add("StatusIco")
                grdItems.DisplayLayout.Bands(0).Columns("StatusIco").DataType = GetType(System.Drawing.Bitmap)
            Else
                grdItems.DisplayLayout.Bands(0).Columns("StatusIco").Hidden = False
            End If

            If Not grdItems.DisplayLayout.Bands(0).Columns.Exists("Hitno") Then
                grdItems.DisplayLayout.Bands(0).Columns.Add("Hitno")
                grdItems.DisplayLayout.Bands(0).Columns("Hitno").DataType = GetType(System.Drawing.Bitmap)
            Else
                grdItems.DisplayLayout.Bands(0).Columns("Hitno").Hidden = False
            End If


            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2

            ' Outside select mode, SN_LABEL cells are drawn as bold blue underlined button cells.
            ' In select mode they keep the plain look.
            If Not bIsSelectActive Then
                grdItems.DisplayLayout.Bands(0).Columns("SN_LABEL").Style = ColumnStyle.Button
                grdItems.DisplayLayout.Bands(0).Columns("SN_LABEL").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Columns("SN_LABEL").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Bands(0).Columns("SN_LABEL").CellAppearance.ForeColor = Color.Blue
            End If


            grdItems.DisplayLayout.Bands(0).Columns("StatusIco").CellAppearance.ImageHAlign = HAlign.Center
            ' Each call passes the column key, header caption and width, then an index running 0
            ' to 13 across these calls. Number and date columns also get a format string: with
            ' comma grouping and dot decimals, "#,##0.00" shows 1234.5 as 1,234.50.
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "StatusIco", "Status", 30, 0, Infragistics.Win.HAlign.Center)

            grdItems.DisplayLayout.Bands(0).Columns("Hitno").CellAppearance.ImageHAlign = HAlign.Center
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "Hitno", "Hitno", 30, 1, Infragistics.Win.HAlign.Center)

            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "SNO_LABEL", "Operacija", 100, 2, Infragistics.Win.HAlign.Left, Nothing, True, True)
            ' The flag after the format argument is Not IS_RESTRECTED_USER here, so this column's
            ' setting follows that user setting, unlike the fixed True used for SNO_LABEL.
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "SN_LABEL", "Nalog", 100, 3, Infragistics.Win.HAlign.Left, Nothing, Not DRATATO.mod_Global.G_Postavke_LOCAL.IS_RESTRECTED_USER, True)
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "PARTNER_NAME", "Partner", 150, 4, Infragistics.Win.HAlign.Left)
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "SN_PROIZVOD_OPREMA", "Predmet naloga", 150, 5, Infragistics.Win.HAlign.Left)

            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "OPER_TEH", "Tehnologija - opis", 300, 6, Infragistics.Win.HAlign.Left, Nothing, False, True)
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "SNS_NAME", "Status operacije", 150, 7, Infragistics.Win.HAlign.Left)
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "STATUS_SN", "Status naloga", 150, 8, Infragistics.Win.HAlign.Left)
            ' The last argument is the inverse of cbFinishedParantOperations.Checked, so this
            ' column's setting changes only when this method runs again after that box is toggled.
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "OPER_TEH_PARENT", "Prethodna operacija", 200, 9, Infragistics.Win.HAlign.Left, Nothing, False, Not cbFinishedParantOperations.Checked)
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "USER_ASIGNED", "Dodjeljen korisnik", 100, 10, Infragistics.Win.HAlign.Left)

            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "SNO_DURATION", "Vrijeme", 100, 11, Infragistics.Win.HAlign.Right, "#,##0.00")
            ' The vbCrLf in the caption, together with ColHeaderLines = 2 set above, gives a
            ' two-line header.
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "SNO_DATE_PLAN_START", "Planirani" & vbCrLf & "početak", 100, 12, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")
            DRATATO.mod_GUI.GridSettingsColumns(grdItems, "SNO_DATE_PLAN_FINISHED", "Planirani" & vbCrLf & "završetak", 100, 13, Infragistics.Win.HAlign.Left, "dd.MM.yyyy. HH:mm")

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Also called directly with Nothing arguments by btnAdd, btnDetail and the Enter key in
    ''' txtPartner, so it must not rely on sender or e. The date check applies only when cbDate is
    ''' checked: a start of the 10th and an end of the 5th stops here before any query is run.
    ''' </summary>
    Public Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try

            If cbDate.Checked Then
                If dtStart.Value > dtEnd.Value Then
                    MessageBox.Show("Datum početka pretrage ne može biti veći od datuma završetka!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            ' SetFilter is called before m_Filter is passed on, so the query sees the filter as
            ' that call leaves it.
            SetFilter()


            ' The fetch runs inside a modal frm_BASE_DB_Get using action 112 and m_Filter. ResObj
            ' is read only when isOK is set; otherwise that form's m_bw_ErrMess is shown and the
            ' grid keeps its previous data.
            Dim FRM_GET As New frm_BASE_DB_Get
            FRM_GET.SetAction(112, m_Filter)
            FRM_GET.ShowDialog()
            If FRM_GET.isOK Then
                m_dtResult = FRM_GET.ResObj


                ' Each search wraps the new table in a fresh DataView, so the row filter of any
                ' earlier view is dropped. SetFilterString is then applied to the new binding.
                M_DV = New DataView(m_dtResult)

                grdItems.DataSource = M_DV
                lblResult.Text = m_FilterIspis

                SetFilterString()
                Me.ActiveControl = grdItems
            Else
                MessageBox.Show(FRM_GET.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

            ' Dispose and the focus change run on both paths. The focus move to txtSearchResult
            ' therefore takes effect after the grid focus set in the success branch.
            FRM_GET.Dispose()
            Me.ActiveControl = txtSearchResult
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub


    ''' <summary>
    ''' An empty result stops before anything starts. Otherwise bwPrint is started, and the progress
    ''' dialog runs from 0 to the row count. Cancelling that dialog only calls CancelAsync, which
    ''' raises a cancellation request that the worker's own code has to check.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try

            If m_dtResult.Rows.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim RPT As New frm_Report

            bwPrint = New BackgroundWorker()
            bwPrint.WorkerSupportsCancellation = True
            bwPrint.WorkerReportsProgress = True
            bwPrint.RunWorkerAsync()

            _FRM_PROGRESS = New frm_HELP_PROGRES("", "Ispis servisnih naloga", 0, m_dtResult.Rows.Count, True)

            If _FRM_PROGRESS.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                bwPrint.CancelAsync()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try


    End Sub

    ''' <summary>
    ''' Adding is refused when G_Postavke_DB.SYS_YEAR_CLOSED is set. The Console lines write
    ''' minute:second.ten-thousandths timestamps around each step of opening
    ''' frm_SER_ServisniNalog_AUTO.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Console.WriteLine(Now.ToString("mm:ss.ffff") & " ADD ")

            Dim FRM As New frm_SER_ServisniNalog_AUTO

            Console.WriteLine(Now.ToString("mm:ss.ffff") & " ADD 1 ")

            FRM.SetMode(3)

            Console.WriteLine(Now.ToString("mm:ss.ffff") & " ADD 2 ")

            FRM.ShowDialog()

            Console.WriteLine(Now.ToString("mm:ss.ffff") & " ADD 3 ")


            ' The list is searched again only if the add form reports ISChanged, so closing it
            ' without changes keeps the current grid.
            If FRM.ISChanged Then
                btnFind_Click(Nothing, Nothing)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing without an active row. The search is repeated only when ShowOperacijaDetail
    ''' returns True.
    ''' </summary>
    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If Not grdItems.ActiveRow Is Nothing Then

                Dim SNO_ID As Integer
                SNO_ID = GetValue(grdItems.ActiveRow, "SNO_ID")


                If ShowOperacijaDetail(SNO_ID) Then
                    btnFind_Click(Nothing, Nothing)
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Only a positive CHOSED_COMPANY_ID is accepted, so cancelling or returning 0 leaves the
    ''' company filter and label unchanged. The name and ID are stored together so the label matches
    ''' the filter.
    ''' </summary>
    Private Sub btnListComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListComp.Click
        Try


            Dim FRM As New frm_BASE_CompanyList(1, True, False)
            If FRM.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If FRM.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName = FRM.CHOSED_COMPANY_NAME
                    lblCompany.Text = FRM.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID = FRM.CHOSED_COMPANY_ID
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the company picker: a positive user ID updates m_Filter.KorisnikID,
    ''' m_Filter.Korisnik and the label together.
    ''' </summary>
    Private Sub btnListUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListUsers.Click
        Try
            Dim FRM As New frm_BASE_UserList_1(True, True, False)
            If FRM.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If FRM.CHOSED_USER_ID > 0 Then
                    m_Filter.KorisnikID = FRM.CHOSED_USER_ID
                    m_Filter.Korisnik = FRM.CHOSED_USER
                    lblUserAssign.Text = m_Filter.Korisnik
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The detail opens only once a company with a positive ID has been picked.
    ''' </summary>
    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Try
            If m_Filter.CompanyID > 0 Then
                ShowCompanyDetail(m_Filter.CompanyID)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub lblUserAssign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUserAssign.Click
        Try
            If m_Filter.KorisnikID > 0 Then
                ShowUserDetail(m_Filter.KorisnikID)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Without an active row the click is ignored and the form stays open. Otherwise the key fields
    ''' of that row are copied into the CHOSED_ fields, and grdItems.Selected.Rows is kept in
    ''' CHOSED_ROWS. Setting DialogResult closes the modal form and returns OK.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub


        CHOSED_ID = GetValue(grdItems.ActiveRow, "SNO_ID")
        CHOSED_NAME = GetValue(grdItems.ActiveRow, "OPER_TEH")

        CHOSED_TEH_ID = GetValue(grdItems.ActiveRow, "SNO_TEH_ID")
        CHOSED_STROJ = GetValue(grdItems.ActiveRow, "SO_NAZIV")
        CHOSED_STROJ_ID = GetValue(grdItems.ActiveRow, "SNO_STROJ_ID")

        CHOSED_STATUS = GetValue(grdItems.ActiveRow, "SNS_NAME")
        CHOSED_STATUS_ID = GetValue(grdItems.ActiveRow, "SNO_SNS_ID")

        CHOSED_SN_LABEL = GetValue(grdItems.ActiveRow, "SN_LABEL")
        CHOSED_LABEL = GetValue(grdItems.ActiveRow, "SNO_LABEL")
        CHOSED_SN_ID = GetValue(grdItems.ActiveRow, "SNO_SN_ID")

        CHOSED_ROWS = grdItems.Selected.Rows

        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub


    Private Sub btnListStatusi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListStatusi.Click
        Try


            Dim FRM As New frm_SER_StatusLista(True, True, False)
            If FRM.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If FRM.CHOSED_ID > 0 Then
                    m_Filter.STATUS = FRM.CHOSED_NAME
                    lblStatus.Text = FRM.CHOSED_NAME
                    m_Filter.STATUS_ID = FRM.CHOSED_ID


                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checking the box shows the panel. The picker opens automatically only once m_FORM_LOADED is
    ''' set, so check states set during loading do not open dialogs. Unchecking only hides the
    ''' panel: nothing here clears the stored user.
    ''' </summary>
    Private Sub cbUser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUser.CheckedChanged
        panUser.Visible = cbUser.Checked
        If cbUser.Checked And m_FORM_LOADED Then
            Call btnListUsers_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to cbStatus and follows the same
    ''' show-panel-then-pick pattern.
    ''' </summary>
    Private Sub cbNacinPlacanja_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbStatus.CheckedChanged
        panStatus.Visible = cbStatus.Checked
        If cbStatus.Checked And m_FORM_LOADED Then
            Call btnListStatusi_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Requires CanExportToExcell and a file chosen in the save dialog. Row 0 of the "Racuni" sheet
    ''' holds m_FilterIspis as a heading. The grid is exported from row 1, column 0 so it sits below
    ''' that heading.
    ''' </summary>
    Private Sub btnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        Try
            If Not G_Korisnik_Logged.CanExportToExcell() Then Exit Sub

            Dim fResult As String
            'SELECT FILE
            Dim saveFileDialog1 As New SaveFileDialog()
            With saveFileDialog1
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"

            End With

            If saveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                fResult = saveFileDialog1.FileName
            Else
                Exit Sub
            End If


            Dim workBook As New Workbook
            Dim workSheet As Worksheet = workBook.Worksheets.Add("Racuni")

            workSheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            workSheet.Rows(0).Cells(0).CellFormat.Font.Height = 300
            workSheet.Rows(0).Cells(0).Value = m_FilterIspis

            UltraGridExcelExporter1.Export(grdItems, workSheet, 1, 0)

            workBook.Save(fResult)
            Cursor.Current = Cursors.Default

            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbCrLf & fResult & vbCrLf & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                'Mora biti ovako jer ne prepozna sam excell zbog naziva projkta
                Dim P As New Process
                ' The file is started by its own name, so the shell opens it with the program
                ' registered for .xls. The quoted path plus " /e" is passed as arguments.
                P.StartInfo.Arguments = Chr(34) & fResult & Chr(34) & " /e"
                P.StartInfo.FileName = fResult
                P.Start()
            End If


        Catch ex As Exception
            ' Failures here reset the cursor and are shown in an Info message box instead of
            ' through SHOW_EXCEPTION_MESSAGE.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    Private Sub cbVrsta_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVrsta.CheckedChanged
        panVrsta.Visible = cbVrsta.Checked
        If cbVrsta.Checked And m_FORM_LOADED Then
            Call btnListVrste_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' When cbCompany is checked, the contact list receives the current company ID and name.
    ''' Otherwise it receives 0 and "".
    ''' </summary>
    Private Sub btnListContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListContacts.Click
        Try
            Dim _FRM As frm_BASE_ContactList

            If cbCompany.Checked Then
                _FRM = New frm_BASE_ContactList(m_Filter.CompanyID, m_Filter.CompanyName, True)
            Else
                _FRM = New frm_BASE_ContactList(0, "", True)
            End If


            ' On OK, both the contact and its company are written from the chosen contact. This
            ' replaces any company picked earlier, and unlike the other pickers there is no
            ' positive-ID check.
            If _FRM.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_Filter.ContactName = _FRM.CHOSED_CONTACT_NAME
                lblContact.Text = _FRM.CHOSED_CONTACT_NAME
                m_Filter.ContactID = _FRM.CHOSED_CONTACT_ID

                m_Filter.CompanyName = _FRM.CHOSED_COMPANY_NAME
                lblCompany.Text = _FRM.CHOSED_COMPANY_NAME
                m_Filter.CompanyID = _FRM.CHOSED_COMPANY_ID

            End If

            _FRM.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbKontakt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbKontakt.CheckedChanged
        panKontakt.Visible = cbKontakt.Checked
        If cbKontakt.Checked And m_FORM_LOADED Then
            Call btnListContacts_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub lblContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblContact.Click
        Try

            ' ContactID is a Guid, and a value equal to New Guid is treated as nothing picked, so
            ' no detail opens.
            If Not m_Filter.ContactID.Equals(New System.Guid) Then
                ShowContactDetail(m_Filter.ContactID, 2, False)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as the status picker: a positive CHOSED_ID sets VRSTA, VRSTA_ID and lblVrsta
    ''' together.
    ''' </summary>
    Private Sub btnListVrste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListVrste.Click
        Try
            Dim FRM As New frm_SER_VrstaLista_ORG(True, True)
            If FRM.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If FRM.CHOSED_ID > 0 Then
                    m_Filter.VRSTA = FRM.CHOSED_NAME
                    lblVrsta.Text = FRM.CHOSED_NAME
                    m_Filter.VRSTA_ID = FRM.CHOSED_ID

                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Enter in the partner box runs the same search as btnFind.
    ''' </summary>
    Private Sub txtPartner_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPartner.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call btnFind_Click(Nothing, Nothing)
        End If

    End Sub



    ''' <summary>
    ''' Runs for every row as it is initialised. StatusIco gets LGH_RED when the planned finish is
    ''' not Date.MinValue, lies before Now and SNS_IS_FINAL is false: a finish planned for yesterday
    ''' on a non-final status shows the red icon. The inner catch silently skips the rest of the
    ''' work on a row that fails, so a bad value never interrupts loading the grid.
    ''' </summary>
    Private Sub grdItems_InitializeRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try
            Try
                Dim Fin_Date As Date
                Fin_Date = GetValue(e.Row, "SNO_DATE_PLAN_FINISHED")

                Dim Hitno As Boolean
                Hitno = GetValue(e.Row, "SNO_HITNO")

                If Not Fin_Date.Equals(Date.MinValue) Then
                    If Fin_Date < Now And Not GetValue(e.Row, "SNS_IS_FINAL") Then
                        e.Row.Cells("StatusIco").Value = My.Resources.LGH_RED
                    End If

                End If

                ' SNS_COLOR is read as a whole ARGB integer. The values -1 and 0 mean no colour,
                ' so those rows keep the grid's default background.
                Dim BackColor As Integer = e.Row.Cells("SNS_COLOR").Value
                If Not BackColor = -1 And Not BackColor = 0 Then
                    e.Row.Appearance.BackColor = Color.FromArgb(BackColor)
                End If

                If Hitno Then
                    e.Row.Cells("Hitno").Value = My.Resources.GOLD_STAR
                End If

            Catch ex As Exception

            End Try


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only a positive CHOSED_ID is used. The vehicle is loaded by that ID just to build the label:
    ''' a blank REGISTRACIJA gives "MARKA - MODEL", otherwise "REGISTRACIJA - MODEL".
    ''' </summary>
    Private Sub btnListVozila_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListVozila.Click
        Try
            Dim FRM As New frm_SER_VozilaLista(New BASE_FILTER, True)
            If FRM.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If FRM.CHOSED_ID > 0 Then
                    Dim V As New cls_Vozilo(FRM.CHOSED_ID)
                    If V.REGISTRACIJA.Trim = "" Then
                        lblVozilo.Text = V.MARKA & " - " & V.MODEL
                    Else
                        lblVozilo.Text = V.REGISTRACIJA & " - " & V.MODEL
                    End If
                    m_Filter.VoziloID = FRM.CHOSED_ID
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same guard as the other filter boxes: the vehicle picker opens only after m_FORM_LOADED is
    ''' set.
    ''' </summary>
    Private Sub cbVozilo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVozilo.CheckedChanged
        panVozilo.Visible = cbVozilo.Checked
        If cbVozilo.Checked And m_FORM_LOADED Then
            Call btnListVozila_Click(Nothing, Nothing)
        End If
    End Sub

End Class
