' Runs a report's query for the filter the user sets, shows the rows in grdItems with a row count
' and column totals, and prints them through frm_Report or saves them as an Excel workbook. On
' Load the incoming m_Filter is copied onto the controls by LoadFilter and the first search runs
' at once. Each later search follows SetFilter, LoadResult, PrepareResult, grid binding and
' SetHeader, leaving m_dtResult, m_dvResult and m_FilterIspis for printing, export and totals. A
' derived report sets the USE_* flags in its constructor, before Load runs, and overrides the
' hooks in the region below. In select mode the OK button returns the selected grid rows in
' CHOSED_ROWS with DialogResult OK.
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Reporting.WinForms

''' <summary>
''' The frame the report forms frm_IZV_* share: filter (period, text, business premises, payment type,
''' partner), the report's procedure run through frm_BASE_DB_Get (action of the area's BW list), the
''' result in grdItems with its totals, print/preview through frm_Report, export to Excel, and the
''' select mode (btnOK hands the chosen rows back in CHOSED_ROWS). Each report sets its title, the
''' filter parts it shows, its action and its print routine.
''' </summary>
Partial Public Class frm_IZV_BASE_REPORT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The filter shared by the controls and the query. The picker buttons write IDs and names
    ''' straight into it, and SetFilter clears the parts whose checkbox is off. BASE_FILTER is a
    ''' reference type, so a filter passed in by the caller is changed in place.
    ''' </summary>
    Public m_Filter As BASE_FILTER
    Public bIsSelectActive As Boolean = False
    ''' <summary>
    ''' Set only in btnOK_Click, just before DialogResult OK ends the dialog.
    ''' </summary>
    Public CHOSED_ROWS As SelectedRowsCollection
    ''' <summary>
    ''' The filter text built by SetFilter, one line per active part. It is shown in lblResult,
    ''' printed as the FILTER parameter and joined with commas into the Excel title.
    ''' </summary>
    Protected m_FilterIspis As String = ""
    ''' <summary>
    ''' Both the table and its view stay Nothing until the first successful search; GetTotal and
    ''' PrepareReport check for that.
    ''' </summary>
    Protected m_dtResult As DataTable
    Protected m_dvResult As DataView
    ''' <summary>
    ''' Stays False while Load runs, so the checkbox changes that LoadFilter makes do not open the
    ''' picker dialogs.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False

    ''' <summary>Which filter parts the report offers; set by the report's constructor.</summary>
    Protected USE_DATE As Boolean = True
    Protected USE_FIND As Boolean = False
    Protected USE_POSLOVNI_PROSTOR As Boolean = False
    Protected USE_PAYMENT_TYPE As Boolean = False
    ''' <summary>
    ''' USE_COMPANY also decides whether SetFilter clears an unchecked partner; see the partner
    ''' branch there.
    ''' </summary>
    Protected USE_COMPANY As Boolean = False

    ''' <summary>
    ''' Parameterless form: a fresh filter and no select mode.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        m_Filter = New BASE_FILTER
    End Sub

    ''' <summary>
    ''' A Nothing filter is replaced by a new one. Select mode shows panSelect and hides pan2;
    ''' multi-select allows extended row selection and shows cbSelectAll.
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, Optional ByVal bMultiSelect As Boolean = False)
        InitializeComponent()
        m_Filter = If(oFilter, New BASE_FILTER)
        bIsSelectActive = bSelectMode
        panSelect.Visible = bSelectMode
        pan2.Visible = Not bSelectMode
        If bMultiSelect Then
            grdItems.DisplayLayout.Override.SelectTypeRow = SelectType.Extended
        Else
            grdItems.DisplayLayout.Override.SelectTypeRow = SelectType.Single
        End If
        cbSelectAll.Visible = bMultiSelect
    End Sub

#Region "What each report sets"

    ''' <summary>The frm_BASE_DB_Get action (BW) that runs the report's procedure.</summary>
    Protected Overridable Function ActionIndex() As Integer
        ' Action 0 unless the report overrides it.
        Return 0
    End Function

    ''' <summary>Money/quantity columns summed under the grid.</summary>
    Protected Overridable Function TotalColumns() As String()
        ' An empty list means SetHeader writes no totals line.
        Return New String() {}
    End Function

    ''' <summary>Fills frm_Report with the result; the plain list layout unless a report has its own.</summary>
    Protected Overridable Function FillReport(ByVal frm As frm_Report) As Boolean
        ' Uses the filter text from lblResult and the title from lblTitle, both set before
        ' printing.
        Return IspisListe(frm.rptViewer.LocalReport, m_dvResult, lblResult.Text, lblTitle.Text)
    End Function

    ''' <summary>Lets a report shape the procedure's table before it is shown.</summary>
    Protected Overridable Function PrepareResult(ByVal dtResult As DataTable) As DataTable
        Return dtResult
    End Function

    ''' <summary>Report-specific filter values, after the common ones are read.</summary>
    Protected Overridable Sub SetFilterExtra()
    End Sub

    ''' <summary>Runs the report's procedure: through frm_BASE_DB_Get (ActionIndex) unless a report reads its DAL itself.</summary>
    Protected Overridable Function LoadResult(ByRef sError As String) As Object
        ' Opens frm_BASE_DB_Get modally to run the action. On success its ResObj is returned;
        ' otherwise its error text goes to sError and Nothing comes back, which RunFind treats as
        ' a failure.
        Dim frm As New frm_BASE_DB_Get
        frm.SetAction(ActionIndex(), m_Filter)
        frm.ShowDialog()
        Dim oRes As Object = Nothing
        If frm.isOK Then oRes = frm.ResObj Else sError = frm.m_bw_ErrMess
        frm.Dispose()
        Return oRes
    End Function

#End Region

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The colours are set before LoadFilter, and LoadFilter runs before RunFind so the first
        ' search uses the incoming filter; the loaded flag is set only at the end.
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panSelect.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground
        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_LABEL_VALUE(lblPoslovniProstor)
        SET_GUI_LABEL_VALUE(lblPaymentType)
        SET_GUI_LABEL_VALUE(lblCompany)
        SET_GUI_LABEL_VALUE(lblResult, True)
        Me.Text = lblTitle.Text
        LoadFilter()
        RunFind()
        m_FORM_LOADED = True
    End Sub

    ''' <summary>
    ''' Escape closes the form; every other key goes to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub

#Region "Filter"

    ''' <summary>Mirrors the incoming filter onto the controls; a part shows only when the report uses it.</summary>
    Public Sub LoadFilter()
        cbDate.Visible = USE_DATE
        ' The period is switched on only when the report uses dates and the filter has a start
        ' date. With a DateFrom but DateTo = Date.MinValue, the range runs from DateFrom to now.
        If USE_DATE AndAlso Not m_Filter.DateFrom.Equals(Date.MinValue) Then
            cbDate.Checked = True
            dtStart.Value = m_Filter.DateFrom
            dtEnd.Value = If(m_Filter.DateTo.Equals(Date.MinValue), Now, m_Filter.DateTo)
        Else
            cbDate.Checked = False
        End If
        panDate.Visible = cbDate.Checked
        txtFind.Visible = USE_FIND
        stat_lblFIND_text.Visible = USE_FIND
        txtFind.Text = If(m_Filter.FindString, "")

        cbPoslovniProstor.Visible = USE_POSLOVNI_PROSTOR
        ' Each part is checked only when the report uses it and the filter already holds an ID
        ' above 0. These checkbox changes fire cbFilterPart_CheckedChanged, but no picker opens
        ' because the form is not yet loaded.
        cbPoslovniProstor.Checked = USE_POSLOVNI_PROSTOR AndAlso m_Filter.POSLOVNI_PROSTOR_ID > 0
        lblPoslovniProstor.Text = m_Filter.POSLOVNI_PROSTOR
        cbPaymentType.Visible = USE_PAYMENT_TYPE
        cbPaymentType.Checked = USE_PAYMENT_TYPE AndAlso m_Filter.PAYMENT_TYPE_ID > 0
        lblPaymentType.Text = m_Filter.PAYMENT_TYPE
        cbCompany.Visible = USE_COMPANY
        cbCompany.Checked = USE_COMPANY AndAlso m_Filter.CompanyID > 0
        lblCompany.Text = m_Filter.CompanyName
        ShowFilterParts()
    End Sub

    ''' <summary>
    ''' Each label and its picker button are visible exactly when the part's checkbox is checked.
    ''' </summary>
    Private Sub ShowFilterParts()
        lblPoslovniProstor.Visible = cbPoslovniProstor.Checked
        btnListaPoslovniProstori.Visible = cbPoslovniProstor.Checked
        lblPaymentType.Visible = cbPaymentType.Checked
        btnListPaymentType.Visible = cbPaymentType.Checked
        lblCompany.Visible = cbCompany.Checked
        btnListComp.Visible = cbCompany.Checked
    End Sub

    ''' <summary>Reads the controls into m_Filter and builds the filter text printed above the report.</summary>
    Public Sub SetFilter()
        ' The filter text is rebuilt from scratch on every search.
        m_FilterIspis = ""
        If cbDate.Checked Then
            m_Filter.DateFrom = DateToMinHour(dtStart.Value)
            m_Filter.DateTo = DateToMaxHour(dtEnd.Value)
            SetIspisFilter("Razdoblje od " & Mod_Main.DateToString(m_Filter.DateFrom) & " do " & Mod_Main.DateToString(m_Filter.DateTo))
        Else
            ' Nothing for a Date is Date.MinValue, which LoadFilter reads as no period.
            m_Filter.DateFrom = Nothing
            m_Filter.DateTo = Nothing
        End If
        ' The text search counts only when the report uses it. Otherwise FindString becomes "",
        ' which a report such as frm_IZV_ARTIKLI treats as no text filter.
        If USE_FIND AndAlso txtFind.Text.Trim <> "" Then
            m_Filter.FindString = txtFind.Text.Trim
            SetIspisFilter(stat_lblFIND_text.Text & " '" & m_Filter.FindString & "'")
        Else
            m_Filter.FindString = ""
        End If
        ' A part is kept only when it is checked and an ID was picked; otherwise its ID and name
        ' are reset to 0 and "".
        If cbPoslovniProstor.Checked And m_Filter.POSLOVNI_PROSTOR_ID > 0 Then
            SetIspisFilter("Poslovni prostor: " & m_Filter.POSLOVNI_PROSTOR)
        Else
            m_Filter.POSLOVNI_PROSTOR_ID = 0
            m_Filter.POSLOVNI_PROSTOR = ""
        End If
        If cbPaymentType.Checked And m_Filter.PAYMENT_TYPE_ID > 0 Then
            SetIspisFilter("Način plaćanja: " & m_Filter.PAYMENT_TYPE)
        Else
            m_Filter.PAYMENT_TYPE_ID = 0
            m_Filter.PAYMENT_TYPE = ""
        End If
        ' The partner is cleared only when the report uses partners; for other reports an incoming
        ' partner stays in m_Filter untouched.
        If cbCompany.Checked And m_Filter.CompanyID > 0 Then
            SetIspisFilter("Partner: " & m_Filter.CompanyName)
        ElseIf USE_COMPANY Then
            m_Filter.CompanyID = 0
            m_Filter.CompanyName = ""
        End If
        ' Called last so the report's own values can build on the common ones already read.
        SetFilterExtra()
    End Sub

    Public Sub SetIspisFilter(ByVal sMessage As String)
        ' Lines are joined with CRLF, so a period followed by a search text gives two lines and
        ' the first line has no break before it.
        If m_FilterIspis.Trim <> "" Then m_FilterIspis &= vbCrLf
        m_FilterIspis &= sMessage
    End Sub

#End Region

#Region "Find, totals"

    ''' <summary>Runs the report's procedure for the filter and shows the result; False when refused or failed.</summary>
    Public Function RunFind() As Boolean
        Try
            SetFilter()
            ' Checked after SetFilter so the stored bounds are compared; a reversed period is
            ' refused before any query runs.
            If cbDate.Checked AndAlso m_Filter.DateFrom > m_Filter.DateTo Then
                MessageBox.Show("Početni datum je nakon završnog datuma!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            Dim sError As String = ""
            Dim oRes As Object = LoadResult(sError)
            ' Nothing from LoadResult means failure, and the sError it filled is shown.
            Dim bOK As Boolean = oRes IsNot Nothing
            If bOK Then
                ' A DataSet result is reduced to its first table.
                If TypeOf oRes Is DataSet Then oRes = CType(oRes, DataSet).Tables(0)
                ' PrepareResult shapes the table before the view is built, so the grid, totals,
                ' print and export all see the shaped rows.
                m_dtResult = PrepareResult(CType(oRes, DataTable))
                m_dvResult = New DataView(m_dtResult)
                grdItems.DataSource = m_dvResult
                ' The filter text goes into lblResult, which the default FillReport prints.
                lblResult.Text = m_FilterIspis
                SetHeader()
                ' With cbSelectAll checked in select mode, the new rows are selected again after
                ' each search.
                If bIsSelectActive AndAlso cbSelectAll.Checked Then SelectAll(True)
                Me.ActiveControl = grdItems
            Else
                MessageBox.Show(sError, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return bOK
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

    Public ReadOnly Property ResultTable As DataTable
        Get
            Return m_dtResult
        End Get
    End Property

    ''' <summary>Sum of a column over the rows shown (0 when the column is absent).</summary>
    Public Function GetTotal(ByVal sColumn As String) As Double
        ' Sums over the view's rows and skips DBNull. For example, 10, DBNull and 2.5 give 12.5.
        ' The result is 0 before the first search or for a column that is not in the table.
        Dim dTotal As Double = 0
        If m_dvResult Is Nothing OrElse Not m_dtResult.Columns.Contains(sColumn) Then Return 0
        For Each r As DataRowView In m_dvResult
            If Not IsDBNull(r(sColumn)) Then dTotal += CDbl(r(sColumn))
        Next
        Return dTotal
    End Function

    Public Sub SetHeader()
        Try
            ' The row count comes from the view. Any exception in this method is caught with an
            ' empty handler, so the labels keep their earlier text.
            grdItems.Text = "Broj stavki u listi: " & m_dvResult.Count.ToString
            Dim sTotal As String = ""
            For Each sCol As String In TotalColumns()
                ' Only the listed columns present in the table are summed. For a column IZNOS
                ' summing to 1234.5 the line reads "Ukupno:   IZNOS: " followed by 1234.5 in N2
                ' format (two decimals, culture-dependent grouping). With no column present,
                ' lblTotal is emptied.
                If m_dtResult.Columns.Contains(sCol) Then sTotal &= "   " & sCol & ": " & GetTotal(sCol).ToString("N2")
            Next
            lblTotal.Text = If(sTotal = "", "", "Ukupno:" & sTotal)
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Print, Excel"

    ''' <summary>frm_Report filled with the result, or Nothing (empty result, or the print routine refused).</summary>
    Public Function PrepareReport() As frm_Report
        ' An empty or missing result stops with a message. A report whose FillReport returns False
        ' gets its frm_Report disposed and Nothing back.
        If m_dvResult Is Nothing OrElse m_dvResult.Count = 0 Then
            MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return Nothing
        End If
        Dim frm As New frm_Report
        If FillReport(frm) Then Return frm
        frm.Dispose()
        Return Nothing
    End Function

    ''' <summary>The plain list layout: the rows as dataset "dtList", company header, title and filter.</summary>
    Protected Function IspisListe(ByRef myReport As LocalReport, ByVal dvResult As DataView, ByVal sFilter As String, ByVal sTitle As String) As Boolean
        Try
            ' The report layout comes from an embedded resource, and its dataset must be named
            ' dtList to match the data source added here.
            myReport.ReportEmbeddedResource = "ELTAREN.rpt_IZV_LISTA.rdlc"
            myReport.DataSources.Clear()
            myReport.DataSources.Add(New ReportDataSource With {.Name = "dtList", .Value = dvResult})
            Dim rparams As New List(Of ReportParameter)
            rparams.Add(New ReportParameter("COMPANY", G_Postavke_DB.COMPANY.CompanyName, True))
            rparams.Add(New ReportParameter("COMPANY_DATA_B1", G_Postavke_DB.COMPANY_DATA_B1, True))
            rparams.Add(New ReportParameter("COMPANY_DATA_B2", G_Postavke_DB.COMPANY_DATA_B2, True))
            rparams.Add(New ReportParameter("TITLE", sTitle, True))
            rparams.Add(New ReportParameter("FILTER", sFilter, True))
            myReport.SetParameters(rparams)
            Return True
        Catch ex As Exception
            ' Shows the inner exception's message when there is one, else the exception's own.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        Try
            ' A Nothing from PrepareReport has already been explained to the user, so the handler
            ' just returns.
            Dim frm As frm_Report = PrepareReport()
            If frm Is Nothing Then Exit Sub
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Writes the grid under the filter text into an Excel workbook.</summary>
    Public Sub ExportExcel(ByVal sFileName As String)
        Dim wb As New Infragistics.Documents.Excel.Workbook
        Dim ws As Infragistics.Documents.Excel.Worksheet = wb.Worksheets.Add("Izvjestaj")
        ' The title and the filter text go in the first cell of row 0; the grid is exported
        ' starting at row 1, column 0.
        ws.Rows(0).Cells(0).CellFormat.Font.Color = Color.DarkBlue
        ws.Rows(0).Cells(0).CellFormat.Font.Height = 300
        ws.Rows(0).Cells(0).Value = lblTitle.Text & If(m_FilterIspis = "", "", " - " & m_FilterIspis.Replace(vbCrLf, ", "))
        UltraGridExcelExporter1.Export(grdItems, ws, 1, 0)
        wb.Save(sFileName)
    End Sub

    Private Sub btnExportExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExportExcel.Click
        Try
            ' A user without the export permission gets no dialog and no message.
            If G_Korisnik_Logged.CanExportToExcell = False Then Exit Sub
            Dim SFD As New SaveFileDialog With {.DefaultExt = ".xls", .Filter = "xls Files|*.xls"}
            If SFD.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim mFileName As String = SFD.FileName
            ExportExcel(mFileName)
            If MessageBox.Show("Excell file uspješno kreiran! Ime file-a:" & vbNewLine & mFileName & vbNewLine &
                               "Želite li otvoriti dokument?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Starts a process with the saved file's name when the user answers Yes.
                Dim p As New Process
                p.StartInfo.FileName = mFileName
                p.Start()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

#Region "Buttons, pickers, select mode"

    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFind.Click
        RunFind()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtFind.KeyDown
        ' Enter in the search box runs the search, the same as btnFind.
        If e.KeyCode = Keys.Enter Then RunFind()
    End Sub

    Private Sub cbDate_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbDate.CheckedChanged
        panDate.Visible = cbDate.Checked
    End Sub

    Private Sub cbFilterPart_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbPoslovniProstor.CheckedChanged, cbPaymentType.CheckedChanged, cbCompany.CheckedChanged
        ShowFilterParts()
        ' Pickers open automatically only when the user checks a part after Load; unchecking only
        ' hides the label and button.
        If Not m_FORM_LOADED Then Exit Sub
        If sender Is cbPoslovniProstor AndAlso cbPoslovniProstor.Checked Then btnListaPoslovniProstori_Click(Nothing, Nothing)
        If sender Is cbPaymentType AndAlso cbPaymentType.Checked Then btnListPaymentType_Click(Nothing, Nothing)
        If sender Is cbCompany AndAlso cbCompany.Checked Then btnListComp_Click(Nothing, Nothing)
    End Sub

    Private Sub btnListaPoslovniProstori_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListaPoslovniProstori.Click
        Try
            Dim frm As New frm_FIS_PoslovniProstorLista(True)
            ' The filter changes only on OK with an ID above 0. After a cancel the checkbox can
            ' stay checked with ID 0, and the next SetFilter then clears that part.
            If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_ID > 0 Then
                m_Filter.POSLOVNI_PROSTOR_ID = frm.CHOSED_ID
                m_Filter.POSLOVNI_PROSTOR = frm.CHOSED_NAME
                lblPoslovniProstor.Text = frm.CHOSED_NAME
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListPaymentType_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListPaymentType.Click
        Try
            Dim frm As New DRATATO.frm_BASE_PaymentTypeista(True, False, False, False, False)
            If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_PT_ID > 0 Then
                m_Filter.PAYMENT_TYPE_ID = frm.CHOSED_PT_ID
                m_Filter.PAYMENT_TYPE = frm.CHOSED_PT_NAME
                lblPaymentType.Text = frm.CHOSED_PT_NAME
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListComp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListComp.Click
        Try
            Dim frm As New DRATATO.frm_BASE_CompanyList(1, True, False)
            If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_COMPANY_ID > 0 Then
                m_Filter.CompanyID = frm.CHOSED_COMPANY_ID
                m_Filter.CompanyName = frm.CHOSED_COMPANY_NAME
                lblCompany.Text = frm.CHOSED_COMPANY_NAME
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub SelectAll(ByVal bSelect As Boolean)
        For Each r As UltraGridRow In grdItems.Rows
            r.Selected = bSelect
        Next
    End Sub

    Private Sub cbSelectAll_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbSelectAll.CheckedChanged
        SelectAll(cbSelectAll.Checked)
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' With nothing selected but an active row, that row is selected so a single-row pick still
        ' works.
        If grdItems.Selected.Rows.Count = 0 AndAlso grdItems.ActiveRow IsNot Nothing Then grdItems.ActiveRow.Selected = True
        If grdItems.Selected.Rows.Count = 0 Then
            MessageBox.Show("Nije odabrana niti jedna stavka!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        CHOSED_ROWS = grdItems.Selected.Rows
        ' Setting DialogResult closes the modal dialog and hands control back to the caller.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub grdItems_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        ' Outside select mode a double-click does nothing.
        If bIsSelectActive Then btnOK_Click(Nothing, Nothing)
    End Sub

#End Region

End Class
