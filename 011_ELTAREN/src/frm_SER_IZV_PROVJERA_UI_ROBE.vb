' Lets the user filter a list of orders and check each order's goods movements. The criteria are
' completion index, company, contact, order type and a receipt or completion date range.
' btnFind_Click builds the shared m_Filter through SetFilter and fetches the matching rows through
' a modal fetch form into M_DT_RES. It adds seven empty result columns, binds the table to
' grdItems through m_dvResult, then starts bwWORK and shows a modal progress window. The worker
' queries each order in turn and writes its amounts and a status onto the form's thread, and the
' completion handler closes the progress window. In select mode, OK or a double-click hands the
' active row's ID, label and selected rows back to the caller.
Imports DRATATO
Public Class frm_SER_IZV_PROVJERA_UI_ROBE
    ''' <summary>
    ''' Received from the caller and kept for the form's life. LoadFilter reads it, SetFilter and
    ''' the three picker handlers rewrite its fields, and the same object is handed to the fetch
    ''' form.
    ''' </summary>
    Private m_Filter As BASE_FILTER
    ''' <summary>
    ''' Readable summary of the active criteria, one per line, rebuilt by each SetFilter. It is
    ''' shown in lblResult and written as the title cell of the Excel export.
    ''' </summary>
    Private m_FilterIspis As String
    Private m_dtResult As DataTable
    ''' <summary>
    ''' Fixed by the constructor. When True, a double-click on a cell returns the row through
    ''' btnOK_Click instead of opening its detail.
    ''' </summary>
    Dim bIsSelectActive As Boolean = False
    ''' <summary>
    ''' CHOSED_ID, CHOSED_NAME and CHOSED_ROWS are filled only by btnOK_Click, for the caller to
    ''' read after the dialog returns OK.
    ''' </summary>
    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""
    ''' <summary>
    ''' Stays False until Load finishes, so CheckedChanged events raised while the form is being set
    ''' up do not pop up picker dialogs.
    ''' </summary>
    Dim m_FORM_LOADED As Boolean = False
    Public CHOSED_ROWS As Infragistics.Win.UltraWinGrid.SelectedRowsCollection
    ''' <summary>
    ''' Modal progress window created per search in btnFind_Click, advanced by
    ''' bwWORK_ProgressChanged and closed by bwWORK_RunWorkerCompleted.
    ''' </summary>
    Private _FRM_PROGRESS As DRATATO.frm_HELP_PROGRES
    ''' <summary>
    ''' Table returned by the fetch form. btnFind_Click extends it with seven computed columns, and
    ''' the worker then fills them row by row.
    ''' </summary>
    Private M_DT_RES As DataTable
    ''' <summary>
    ''' View over M_DT_RES that is bound to the grid, so values the worker writes into the table
    ''' appear in the grid without rebinding.
    ''' </summary>
    Private m_dvResult As DataView

    ''' <summary>
    ''' Load runs after the constructor, so the SetControls call below replaces any dates that
    ''' LoadFilter copied from the filter with the current-month default, while cbDate keeps its
    ''' checked state.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(sender As Object, e As EventArgs) Handles Me.Load
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panSelect.BackColor = Var_Color_PanelBackground
        Me.SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground
        Call SET_GUI_TITLE_MAIN(lblTitle)
        Call SET_GUI_TITLE_SMALL(lblTitle1)
        Call SET_GUI_TITLE_SMALL(lblTitle2)
        Call SET_GUI_LABEL_VALUE(lblResult, True)
        Call SET_GUI_LABEL_LINK(lblContact, False)
        Call SET_GUI_LABEL_LINK(lblCompany, False)
        Call SET_GUI_LABEL_VALUE(lblVrsta, False)
        SetControls()
        ttInfo.SetToolTip(btnExportExcel, "Izvoz liste u excel dokument")
        ' Set last, so that only user clicks from now on open the company, contact and type
        ' pickers.
        m_FORM_LOADED = True
    End Sub

    ''' <summary>
    ''' Resets the range to month-to-date. For example, on day 15 dtStart becomes day 1 of the same
    ''' month at midnight, and dtEnd becomes the current moment.
    ''' </summary>
    Public Sub SetControls()
        Try
            dtEnd.Value = Now
            dtStart.Value = New Date(Now.Year, Now.Month, 1)
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form; every other key is passed to ShowPrecaci.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            Call ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' Marks the activated row as selected as well, so grdItems.Selected.Rows, which btnOK_Click
    ''' returns, includes a row reached by keyboard. An error when no row is active is caught and
    ''' shown.
    ''' </summary>
    Private Sub grdUsers_AfterRowActivate(sender As Object, e As EventArgs) Handles grdItems.AfterRowActivate
        Try
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdOffers_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            ' SN_LABEL opens the order's detail. ART_NAZIV opens the article's detail, taking the
            ' article ID from the active row and the warehouse from m_Filter.
            If e.Cell.Column.Key = "SN_LABEL" Then
                'prikazi detalje servisnog naloga
                btnDetail_Click(Nothing, Nothing)
            ElseIf e.Cell.Column.Key = "ART_NAZIV" Then
                'prikazi detalje artikla na racunu
                Dim iART_ID As Integer = CInt(GetValue(grdItems.ActiveRow, "ART_ID"))
                Call ShowArticalDetail(iART_ID, m_Filter.SKLADISTE_ID)
            End If
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the cursor's screen position into grid coordinates, finds the element under it and
    ''' walks up its parent chain. Only a cell, or an element nested inside one, triggers an action;
    ''' a header or an empty area runs the chain out to Nothing and does nothing.
    ''' </summary>
    Private Sub grdUsers_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        Try
            Dim point As Point = Cursor.Position
            point = Me.grdItems.PointToClient(point)
            Dim uiElement As Infragistics.Win.UIElement
            uiElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(point)
            If Not uiElement Is Nothing Then
                While (Not (uiElement) Is Nothing)
                    ' The first cell found ends the walk, so one double-click fires at most one OK
                    ' or detail action.
                    If uiElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        If bIsSelectActive Then
                            Call Me.btnOK_Click(Nothing, Nothing)
                        Else
                            Call btnDetail_Click(Nothing, Nothing)
                        End If
                        Exit While
                    ElseIf uiElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf uiElement.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If
                    uiElement = uiElement.Parent
                End While
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the summary from scratch. An optional criterion applies only when its checkbox is
    ''' ticked and a value has been picked; otherwise its fields are cleared so a stale pick never
    ''' reaches the query. For example, with cbCompany ticked but CompanyID 0, the company is
    ''' cleared and gets no summary line.
    ''' </summary>
    Public Sub SetFilter()
        Try
            m_FilterIspis = ""
            ' The combo's index goes into the filter and its text becomes the first summary line.
            m_Filter.INDEX = Me.cmbComplete.SelectedIndex
            Call SetIspisFilter(Me.cmbComplete.Text)
            If cbCompany.Checked And m_Filter.CompanyID > 0 Then
                Call SetIspisFilter("Firma: " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If
            If cbKontakt.Checked And Not m_Filter.ContactID.Equals(System.Guid.Empty) Then
                Call SetIspisFilter("Kontakt: " & m_Filter.ContactName)
            Else
                m_Filter.ContactID = Nothing
                lblContact.Text = ""
            End If
            If cbVrsta.Checked And m_Filter.VRSTA_ID > 0 Then
                Call SetIspisFilter("Vrsta naloga: " & m_Filter.VRSTA)
            Else
                m_Filter.VRSTA_ID = 0
                lblVrsta.Text = ""
            End If
            If cbDate.Checked Then
                m_Filter.DateFrom = DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(dtEnd.Value)
                ' DATE_INDEX records which date the range applies to: 0 when rbPrijem is checked,
                ' 1 otherwise. The summary wording follows the same choice.
                If rbPrijem.Checked Then
                    m_Filter.DATE_INDEX = 0
                    Call SetIspisFilter("Datum prijema od " & DateToString(m_Filter.DateFrom, False) & " do " & DateToString(m_Filter.DateTo, False))
                Else
                    m_Filter.DATE_INDEX = 1
                    Call SetIspisFilter("Datum završetka od " & DateToString(m_Filter.DateFrom, False) & " do " & DateToString(m_Filter.DateTo, False))
                End If
            Else
                ' A DateFrom of Nothing marks the date filter as off. LoadFilter tests exactly
                ' this to decide whether to tick cbDate.
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If


        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a line break only when text is already present, so the first criterion has no leading
    ''' break. For example, "" plus "A" gives "A", and then plus "B" gives "A", a newline, and "B".
    ''' </summary>
    Public Sub SetIspisFilter(sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then m_FilterIspis &= ControlChars.NewLine
            m_FilterIspis &= sMessage
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' InitializeComponent must run before LoadFilter, because LoadFilter writes into the controls.
    ''' Select mode shows panSelect and hides pan2; the two panels are never visible together.
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        InitializeComponent()
        m_Filter = oFilter
        Call Me.LoadFilter()
        bIsSelectActive = bSelectMode
        If bSelectMode Then
            Me.panSelect.Visible = True
            pan2.Visible = False
        Else
            Me.panSelect.Visible = False
            pan2.Visible = True
        End If
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Copies the incoming filter into the controls. A DateFrom equal to Nothing leaves the date
    ''' filter unticked and its panel hidden.
    ''' </summary>
    Public Sub LoadFilter()
        Try
            cmbComplete.SelectedIndex = m_Filter.INDEX
            If Not m_Filter.DateFrom.Equals(Nothing) Then

                cbDate.Checked = True
                panDate.Visible = True
                dtStart.Value = m_Filter.DateFrom
                dtEnd.Value = m_Filter.DateTo
            Else
                cbDate.Checked = False
                panDate.Visible = False
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same cell-hit walk as grdUsers_DoubleClick, but it has no Handles clause of its own.
    ''' </summary>
    Private Sub grdAccount_DoubleClick(sender As Object, e As EventArgs)
        Try
            Dim point As Point = Cursor.Position
            point = Me.grdItems.PointToClient(point)
            Dim uiElement As Infragistics.Win.UIElement
            uiElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(point)
            If Not uiElement Is Nothing Then
                While (Not (uiElement) Is Nothing)
                    If uiElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        If bIsSelectActive Then
                            Call Me.btnOK_Click(Nothing, Nothing)
                        Else
                            Call btnDetail_Click(Nothing, Nothing)
                        End If
                        Exit While
                    ElseIf uiElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf uiElement.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If
                    uiElement = uiElement.Parent
                End While
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdAccount_KeyDown(sender As Object, e As KeyEventArgs)
        ' Enter opens the detail of the active row.
        If e.KeyCode = Keys.Enter Then btnDetail_Click(Nothing, Nothing)
    End Sub

    Private Sub grdAccount_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        Try

            'formatiranje
            If e.Row.Cells("PRICE_NETTO").Value < 0 Then e.Row.Appearance.ForeColor = Color.Red
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbDate_CheckedChanged(sender As Object, e As EventArgs) Handles cbDate.CheckedChanged
        panDate.Visible = cbDate.Checked
    End Sub

    ''' <summary>
    ''' Keeps the item count in the grid caption in step with the user's filter row.
    ''' </summary>
    Private Sub grdData_AfterRowFilterChanged(sender As Object, e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        Call SetHeader()
    End Sub

    ''' <summary>
    ''' Counts rows that pass the column filters, excluding group-by rows. Errors are swallowed, so
    ''' a count that cannot be taken just leaves the old caption.
    ''' </summary>
    Public Sub SetHeader()
        Try
            grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs when a data source is bound. Because btnFind_Click adds the computed columns before
    ''' binding, they exist here and receive their captions and formats. ColHeaderLines = 2 gives
    ''' room for the captions that contain a line break.
    ''' </summary>
    Private Sub grdOffers_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try

            Call GridSettingsColors(grdItems, True)
            grdItems.DisplayLayout.Bands(0).ColHeaderLines = 2
            grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            grdItems.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed


            Call GridSettingsColumns(grdItems, "SN_LABEL", "Nalog", 100, 2, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            Call GridSettingsColumns(grdItems, "PARTNER_NAME", "Partner", 200, 3, Infragistics.Win.HAlign.Left, Nothing)
            Call GridSettingsColumns(grdItems, "SNS_NAME", "Status", 150, 5, Infragistics.Win.HAlign.Left, Nothing)
            Call GridSettingsColumns(grdItems, "SN_DATUM_PRIJEMA", "Datum" & ControlChars.NewLine & "prijema", 100, 6, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            Call GridSettingsColumns(grdItems, "SN_DATUM_ROK_ISPORUKE", "Rok" & ControlChars.NewLine & "završetka", 100, 7, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            Call GridSettingsColumns(grdItems, "SN_DATUM_ZAVRSETKA", "Datum" & ControlChars.NewLine & "završetka", 100, 8, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            Call GridSettingsColumns(grdItems, "SN_VPC", "VPI - NALOG", 100, 9, Infragistics.Win.HAlign.Right, "#,##0.00")

            Call GridSettingsColumns(grdItems, "ODSTUPANJE_COUNT_PROL", "Odstupanje u količini" & vbCrLf & "razduženih artikala na prolaznom skladištu", 100, 10, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, False)
            Call GridSettingsColumns(grdItems, "ODSTUPANJE_NAB_PRICE_PROL", "Odstupanje u nab.cijeni" & vbCrLf & "razduženih artikala na prolaznom skladištu", 100, 11, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, False)

            Call GridSettingsColumns(grdItems, "NABAVA_IZDATNICA", "Izdatnice" & vbCrLf & "nabavna cijena", 100, 12, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, False)
            Call GridSettingsColumns(grdItems, "NABAVA_PRIMKA", "Primke" & vbCrLf & "nabavna cijena", 100, 13, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, False)
            Call GridSettingsColumns(grdItems, "NABAVA_OTPREMNICA", "Otpremnice" & vbCrLf & "nabavna cijena", 100, 14, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, False)
            Call GridSettingsColumns(grdItems, "STATUS", "Status", 100, 20, Infragistics.Win.HAlign.Left, Nothing)

            Call GridSettingsColumns(grdItems, "STATUS_DESC", "Opis", 350, 21, Infragistics.Win.HAlign.Left, Nothing, False, True, 0, False, True, False, False)

            grdItems.DisplayLayout.Override.RowSpacingBefore = 0
            grdItems.DisplayLayout.Override.RowSpacingAfter = 1
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub btnFind_Click(sender As System.Object, e As System.EventArgs) Handles btnFind.Click
        Try
            ' The start-after-end check applies only when the date filter is on, and it stops
            ' before any query is made.
            If cbDate.Checked Then
                If dtStart.Value > dtEnd.Value Then
                    MessageBox.Show("Datum početka pretrage ne može biti veći od datuma završetka!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Return
                End If
            End If
            ' Settings are loaded on demand because the worker reads
            ' G_RM_POSTAVKE.SER_SKLAD_ID_TRANZIT_PROIZVODNJA for every order.
            If G_RM_POSTAVKE Is Nothing Then Call Load_Postavke_RM()
            ' SetFilter must run before the fetch so that m_Filter and m_FilterIspis match the
            ' current controls.
            SetFilter()
            Dim objGET As New frm_BASE_DB_Get
            objGET.SetAction(1000, m_Filter)
            objGET.ShowDialog()
            If objGET.isOK Then
                M_DT_RES = objGET.ResObj
                m_dvResult = New DataView(M_DT_RES)
                ' Only the first of the seven columns is tested because all seven are added
                ' together; a table that already holds it gets none added.
                If Not M_DT_RES.Columns.Contains("ODSTUPANJE_COUNT_PROL") Then
                    M_DT_RES.Columns.Add("ODSTUPANJE_COUNT_PROL", GetType(System.Double))
                    M_DT_RES.Columns.Add("ODSTUPANJE_NAB_PRICE_PROL", GetType(System.Double))
                    M_DT_RES.Columns.Add("NABAVA_IZDATNICA", GetType(System.Double))
                    M_DT_RES.Columns.Add("NABAVA_PRIMKA", GetType(System.Double))
                    M_DT_RES.Columns.Add("NABAVA_OTPREMNICA", GetType(System.Double))
                    M_DT_RES.Columns.Add("STATUS", GetType(System.String))
                    M_DT_RES.Columns.Add("STATUS_DESC", GetType(System.String))
                End If
                ' Binding comes after the columns are added, so InitializeLayout lays out the
                ' computed columns too.
                grdItems.DataSource = m_dvResult
                grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
                lblResult.Text = m_FilterIspis
                Me.ActiveControl = grdItems
            Else
                MessageBox.Show(objGET.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            objGET.Dispose()

            ' A new worker is made for each search. Because bwWORK carries Handles clauses,
            ' assigning it moves those event hookups to the new instance.
            bwWORK = New System.ComponentModel.BackgroundWorker
            bwWORK.WorkerSupportsCancellation = True
            bwWORK.WorkerReportsProgress = True
            ' The worker starts before the progress window exists. Its Invoke calls wait until
            ' ShowDialog below begins pumping the form's messages. The window's maximum is the row
            ' count, while the worker reports zero-based indexes, so the last report is the count
            ' minus one.
            bwWORK.RunWorkerAsync()
            _FRM_PROGRESS = New frm_HELP_PROGRES("", lblTitle.Text, 0, M_DT_RES.Rows.Count, True)

            ' Cancelling sets the flag the worker checks before each row. Rows already processed
            ' keep their values, and the rest stay empty.
            If _FRM_PROGRESS.ShowDialog() = DialogResult.Cancel Then
                bwWORK.CancelAsync()
            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnExportExcel_Click(sender As Object, e As EventArgs) Handles btnExportExcel.Click
        Try

            ' Without export permission the method returns silently.
            If Not G_Korisnik_Logged.CanExportToExcell Then Return

            Dim objSaveFile As New SaveFileDialog
            With objSaveFile
                .DefaultExt = ".xls"
                .Filter = "xls Files|*.xls"
            End With
            Dim sFilePath As String

            If objSaveFile.ShowDialog() = DialogResult.OK Then
                sFilePath = objSaveFile.FileName
            Else
                Return
            End If
            Dim book = New Infragistics.Documents.Excel.Workbook
            ' The filter summary goes into the first cell, coloured and enlarged, and the grid is
            ' exported starting one row below it, so the title never overlaps the headers.
            Dim sheet = book.Worksheets.Add("Artikli_RN")
            sheet.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
            sheet.Rows(0).Cells(0).CellFormat.Font.Height = 300
            sheet.Rows(0).Cells(0).Value = m_FilterIspis
            UltraGridExcelExporter1.Export(Me.grdItems, sheet, 1, 0)
            book.Save(sFilePath)

            Cursor.Current = Cursors.Default
            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & ControlChars.NewLine & sFilePath & ControlChars.NewLine & "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' FileName is the document itself, so the system starts the program associated
                ' with .xls; the quoted path and /e are passed as its arguments.
                Dim oProcess = New System.Diagnostics.Process
                oProcess.StartInfo.Arguments = """" & sFilePath & """ /e"
                oProcess.StartInfo.FileName = sFilePath
                'Pokreni
                oProcess.Start()

            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub
    ''' <summary>
    ''' Reads SN_ID from the active row and opens that order's detail. With no active row nothing
    ''' happens, and the return value of ShowServisniNalogDetail is ignored.
    ''' </summary>
    Private Sub btnDetail_Click(sender As Object, e As EventArgs)

        Try
            If Not grdItems.ActiveRow Is Nothing Then
                'prikazi detalje servisnog naloga
                Dim iServisni_ID As Integer = CInt(GetValue(grdItems.ActiveRow, "SN_ID"))
                If ShowServisniNalogDetail(iServisni_ID) Then

                End If
            End If
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the modally shown form. CHOSED_ROWS refers to the grid's own
    ''' selection collection rather than a snapshot.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "SN_ID"))
        CHOSED_NAME = CStr(GetValue(grdItems.ActiveRow, "SN_LABEL"))
        CHOSED_ROWS = grdItems.Selected.Rows
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub txtPartner_KeyDown(sender As Object, e As KeyEventArgs)
        ' Enter in the partner box runs the same search as the Find button.
        If e.KeyCode = Keys.Enter Then
            btnFind_Click(Nothing, Nothing)
        End If
    End Sub

    Dim FILTER_ACTIVE As Boolean = False
    ''' <summary>
    ''' Toggles the filter row. Turning it off also clears the filters in every band, so hidden rows
    ''' return. Both branches set the Contains operator and the FilterRow style, so turning it back
    ''' on gives the same filtering interface. Errors are swallowed.
    ''' </summary>
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        Try
            FILTER_ACTIVE = Not FILTER_ACTIVE
            If FILTER_ACTIVE Then
                Me.btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
                Me.grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                Me.grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                Me.grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            Else
                Me.btnFilter.Appearance.Image = My.Resources.BTN_FILTER
                Me.grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                Me.grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                Me.grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
                Dim oBand As Infragistics.Win.UltraWinGrid.UltraGridBand
                For Each oBand In Me.grdItems.DisplayLayout.Bands
                    oBand.ColumnFilters.ClearAllFilters()
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Ticking the box after load opens the company picker at once. Unticking only hides the panel;
    ''' the values are cleared by the next SetFilter.
    ''' </summary>
    Private Sub cbCompany_CheckedChanged(sender As Object, e As EventArgs) Handles cbCompany.CheckedChanged
        panCompany.Visible = cbCompany.Checked
        If cbCompany.Checked And m_FORM_LOADED Then Call btnListComp_Click(Nothing, Nothing)
    End Sub

    Private Sub cbKontakt_CheckedChanged(sender As Object, e As EventArgs) Handles cbKontakt.CheckedChanged
        panKontakt.Visible = cbKontakt.Checked
        If cbKontakt.Checked And m_FORM_LOADED Then Call btnListContacts_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Only an OK with a positive company ID replaces the current choice; cancelling keeps the
    ''' previous company.
    ''' </summary>
    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try
            Dim objFRM As New frm_BASE_CompanyList(1, True, False)
            If objFRM.ShowDialog = Windows.Forms.DialogResult.OK Then
                If objFRM.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName = objFRM.CHOSED_COMPANY_NAME
                    lblCompany.Text = objFRM.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID = objFRM.CHOSED_COMPANY_ID
                End If
            End If
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' When cbCompany is ticked, the contact list is limited to the chosen company. After OK, the
    ''' contact's company overwrites the company filter and label even when cbCompany is unticked,
    ''' and SetFilter later drops it unless the box is ticked.
    ''' </summary>
    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try
            Dim objFRM As frm_BASE_ContactList
            If cbCompany.Checked Then
                objFRM = New frm_BASE_ContactList(m_Filter.CompanyID, m_Filter.CompanyName, True)
            Else
                objFRM = New frm_BASE_ContactList(0, "", True)
            End If
            If objFRM.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_Filter.ContactName = objFRM.CHOSED_CONTACT_NAME
                lblContact.Text = objFRM.CHOSED_CONTACT_NAME
                m_Filter.ContactID = objFRM.CHOSED_CONTACT_ID

                m_Filter.CompanyName = objFRM.CHOSED_COMPANY_NAME
                lblCompany.Text = objFRM.CHOSED_COMPANY_NAME
                m_Filter.CompanyID = objFRM.CHOSED_COMPANY_ID

            End If
            objFRM.Dispose()
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblContact_Click(sender As Object, e As EventArgs) Handles lblContact.Click
        Try
            ' Opens the contact detail only when a contact has been picked.
            If Not m_Filter.ContactID.Equals(Nothing) Then
                Call ShowContactDetail(m_Filter.ContactID, 2, False)
            End If
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblCompany_Click(sender As Object, e As EventArgs) Handles lblCompany.Click
        Try
            ' Opens the company detail only for a picked company with a positive ID.
            If m_Filter.CompanyID > 0 Then Call ShowCompanyDetail(m_Filter.CompanyID)
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs off the form's thread. Each row is queried with its own order ID and the transit
    ''' warehouse from the settings, and only the first row of the answer is read. The per-row Try
    ''' means a failing order, including one whose answer has no rows, shows a message and leaves
    ''' its columns empty while the loop goes on.
    ''' </summary>
    Private Sub bwWORK_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwWORK.DoWork
        Try
            Dim i As Integer

            Dim oDAL As New DAL_DB_SERVIS(G_ConString)
            Dim dtResult As DataTable
            Dim dOdstupanje_Count_Prol As Double
            Dim dOdstupanje_Nab_Price_Prol As Double
            Dim dNABAVA_IZDATNICA As Double
            Dim dNABAVA_PRIMKA As Double
            Dim dNABAVA_OTPREMNICA As Double

            Dim oFilTmp As New BASE_FILTER

            For i = 0 To M_DT_RES.Rows.Count - 1
                Try
                    ' Cancellation is checked before each order, so at most the order in progress
                    ' finishes after Cancel.
                    If bwWORK.CancellationPending Then Exit For

                    oFilTmp.SERVISNI_NALOG_ID = CInt(DRATATO.GetValue(M_DT_RES.Rows(i), "SN_ID"))
                    oFilTmp.SKLADISTE_ID = G_RM_POSTAVKE.SER_SKLAD_ID_TRANZIT_PROIZVODNJA
                    oDAL = New DAL_DB_SERVIS(G_ConString)
                    dtResult = oDAL.SER_CHECK_PROIZ_NALOG(oFilTmp)
                    dOdstupanje_Count_Prol = CDbl(DRATATO.GetValue(dtResult.Rows(0), "ODSTUPANJE_COUNT_PROL"))
                    dOdstupanje_Nab_Price_Prol = CDbl(DRATATO.GetValue(dtResult.Rows(0), "ODSTUPANJE_NAB_PRICE_PROL"))
                    dNABAVA_IZDATNICA = CDbl(DRATATO.GetValue(dtResult.Rows(0), "NABAVA_IZDATNICA"))
                    dNABAVA_PRIMKA = CDbl(DRATATO.GetValue(dtResult.Rows(0), "NABAVA_PRIMKA"))
                    dNABAVA_OTPREMNICA = CDbl(DRATATO.GetValue(dtResult.Rows(0), "NABAVA_OTPREMNICA"))

                    ' The rows are bound to the grid, so they are written on the form's thread (the worker waits for it).
                    Me.Invoke(New MethodInvoker(Sub()
                    ' Invoke waits for this block, so the captured i and the amounts still belong
                    ' to the current row when it runs.
                    M_DT_RES.Rows(i).Item("ODSTUPANJE_COUNT_PROL") = dOdstupanje_Count_Prol
                    M_DT_RES.Rows(i).Item("ODSTUPANJE_NAB_PRICE_PROL") = dOdstupanje_Nab_Price_Prol
                    M_DT_RES.Rows(i).Item("NABAVA_IZDATNICA") = dNABAVA_IZDATNICA
                    M_DT_RES.Rows(i).Item("NABAVA_PRIMKA") = dNABAVA_PRIMKA
                    M_DT_RES.Rows(i).Item("NABAVA_OTPREMNICA") = dNABAVA_OTPREMNICA

                    ' The tests run in order and only the first match sets the description.
                    ' Passing all three gives OK. For example, with issues at 100.00 and a receipt
                    ' at 100.015, the difference of 0.015 is within 0.02 and is not flagged, while
                    ' a receipt of 99.90 differs by 0.10 and is flagged. A receipt of 0 skips the
                    ' second test, and a dispatch amount then leads to the third message.
                    If dOdstupanje_Count_Prol <> 0 Then
                        M_DT_RES.Rows(i).Item("STATUS") = ""
                        M_DT_RES.Rows(i).Item("STATUS_DESC") = "Nije razdužena sva roba sa prolaznog skladišta proizvodnje!"
                    ElseIf Math.Abs(dNABAVA_IZDATNICA - dNABAVA_PRIMKA) > 0.02 And dNABAVA_PRIMKA <> 0 Then
                        M_DT_RES.Rows(i).Item("STATUS") = ""
                        M_DT_RES.Rows(i).Item("STATUS_DESC") = "Nabava gotovog proizvoda u primci nije jednaka razduženoj robi po izdatnicama!"
                    ElseIf dNABAVA_OTPREMNICA <> 0 And dNABAVA_PRIMKA = 0 Then
                        M_DT_RES.Rows(i).Item("STATUS") = ""
                        M_DT_RES.Rows(i).Item("STATUS_DESC") = "Npravljena otpremnica, a nije napravljena primka!"
                    Else
                        M_DT_RES.Rows(i).Item("STATUS") = "OK"
                        M_DT_RES.Rows(i).Item("STATUS_DESC") = ""
                    End If
                                                End Sub))
                    ' The percentage argument is not used; the row index travels in UserState and
                    ' becomes the progress position.
                    bwWORK.ReportProgress(0, i)

                Catch ex As Exception
                    Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try


            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bwWORK_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwWORK.ProgressChanged
        ' As the completion below: under Mono the report comes to the launcher's first window thread, and is handed on.
        If InvokeRequired Then BeginInvoke(New System.ComponentModel.ProgressChangedEventHandler(AddressOf bwWORK_ProgressChanged), sender, e) : Exit Sub
        Try
            ' Reports queued through BeginInvoke can arrive after the window has been closed, so
            ' null and disposed windows are skipped.
            If Not _FRM_PROGRESS Is Nothing Then
                If Not _FRM_PROGRESS.IsDisposed Then
                    Call _FRM_PROGRESS.SetProgres(CInt(e.UserState), 0)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bwWORK_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwWORK.RunWorkerCompleted
        ' Under Mono a worker's completion comes to the launcher's first window thread, with nothing to check before this
        ' form's thread has made its progress window: it is handed on to this form's thread, which shows that window.
        If InvokeRequired Then BeginInvoke(New System.ComponentModel.RunWorkerCompletedEventHandler(AddressOf bwWORK_RunWorkerCompleted), sender, e) : Exit Sub
        Try
            ' The window is closed and disposed here when the worker ends. The item count is
            ' refreshed on every completion, whether the run finished or was cancelled.
            If Not _FRM_PROGRESS.IsDisposed Then

                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()


                lblResult.Text = m_FilterIspis
                Me.ActiveControl = grdItems
            End If
            grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ticking the box after load opens the order-type picker at once. Unticking only hides the
    ''' panel; the next SetFilter clears the type.
    ''' </summary>
    Private Sub cbVrsta_CheckedChanged(sender As Object, e As EventArgs) Handles cbVrsta.CheckedChanged
        panVrsta.Visible = cbVrsta.Checked
        If cbVrsta.Checked And m_FORM_LOADED Then Call btnListVrste_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Only an OK with a positive ID replaces the chosen order type; cancelling keeps the previous
    ''' one.
    ''' </summary>
    Private Sub btnListVrste_Click(sender As Object, e As EventArgs) Handles btnListVrste.Click
        Try
            Dim objFRM As New frm_SER_VrstaLista_ORG(True, True)

            If objFRM.ShowDialog = Windows.Forms.DialogResult.OK Then
                If objFRM.CHOSED_ID > 0 Then
                    m_Filter.VRSTA = objFRM.CHOSED_NAME
                    lblVrsta.Text = objFRM.CHOSED_NAME
                    m_Filter.VRSTA_ID = objFRM.CHOSED_ID
                End If
            End If

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
