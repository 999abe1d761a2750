' Builds the screen for a recap of articles by warehouse document. The constructor stores the
' caller's filter, sets default dates, then LoadFilter copies each filter criterion into its
' checkbox, panel and label. Before a search, SetFilter does the reverse: it clears every
' criterion whose box is unchecked or whose ID is not positive, and collects a readable
' description in m_FilterIspis through SetIspisFilter. Grid events send double-clicks and cell
' buttons to the detail or OK handler depending on select mode, and SetHeader keeps the visible
' row count in the grid caption.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.Mod_GUI
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Documents.Excel

Partial Public Class frm_RM_IZV_RekapSklDocPoArtiklima
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set from bSelectMode in the constructor; decides whether double-clicking a cell confirms a
    ''' selection (btnOK_Click) or opens the document detail.
    ''' </summary>
    Private bIsSelectActive As Boolean = False
    Public CHOSED_NAME As String = ""
    ''' <summary>
    ''' Stays False until Load has finished, so checkbox changes made by LoadFilter during
    ''' construction do not open the company picker in cbCompany_CheckedChanged.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False
    Private FILTER_ACTIVE As Boolean = False

    ''' <summary>
    ''' Applies the shared panel, title and label styles, then runs an automatic search if the
    ''' constructor asked for one; the search runs before m_FORM_LOADED is set.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground
        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle1)
        SET_GUI_LABEL_LINK(Me.lblCompany, False)
        SET_GUI_LABEL_LINK(Me.lblCompany2, False)
        SET_GUI_LABEL_VALUE(Me.lblDokument, False)
        SET_GUI_LABEL_VALUE(Me.lblSkladiste, False)

        SET_GUI_LABEL_VALUE(Me.lblResult, True)
        SET_GUI_LABEL_VALUE(Me.lblSO, False)
        SET_GUI_LABEL_VALUE(Me.lblGrupa, False)
        SET_GUI_LABEL_VALUE(Me.lblArtikl, False)
        SET_GUI_LABEL_VALUE(Me.lblNadGrupa, False)

        ttInfo.SetToolTip(Me.btnAdd, "Novi skladišni dokument")
        ttInfo.SetToolTip(Me.btnDetail, "Detalji skladišnog dokument")
        ttInfo.SetToolTip(Me.btnExportExcel, "Izvoz liste u excel dokument")

        If m_bAutoFindOnLoad = True Then btnFind_Click(Nothing, Nothing)
        m_FORM_LOADED = True
    End Sub

    ''' <summary>
    ''' Default range runs from midnight on day 1 of the current month to the current moment; the
    ''' constructor calls this before LoadFilter, so dates carried by the filter overwrite these
    ''' defaults.
    ''' </summary>
    Public Sub SetControls()
        Try
            Me.dtEnd.Value = Now
            Me.dtStart.Value = New DateTime(Now.Year, Now.Month, 1)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form; every other key is passed to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = System.Windows.Forms.Keys.Escape) Then
            Me.Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' Makes the selected row follow the active row, so keyboard navigation and clicks leave
    ''' exactly the row the detail handlers work on selected.
    ''' </summary>
    Private Sub grdUsers_AfterRowActivate(sender As Object, e As EventArgs) Handles grdItems.AfterRowActivate
        Try
            Me.grdItems.ActiveRow.Selected = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The button in the DOC_LABEL column opens the same detail view as the detail button.
    ''' </summary>
    Private Sub grdOffers_ClickCellButton(sender As Object, e As CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If e.Cell.Column.Key = "DOC_LABEL" Then
                btnDetail_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Hit-tests the cursor position in grid client coordinates and climbs the UI element tree;
    ''' only a double-click that lands inside a cell triggers an action, while headers and empty
    ''' grid area do nothing.
    ''' </summary>
    Private Sub grdUsers_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        Try
            Dim desktopPt As Point = Cursor.Position
            Dim clientPt As Point = Me.grdItems.PointToClient(desktopPt)
            Dim elem As Infragistics.Win.UIElement
            elem = Me.grdItems.DisplayLayout.UIElement.ElementFromPoint(clientPt)
            If Not elem Is Nothing Then
                While Not elem Is Nothing
                    If elem.GetType() = GetType(CellUIElement) Then
                        If bIsSelectActive = True Then
                            btnOK_Click(Nothing, Nothing)
                        Else
                            btnDetail_Click(Nothing, Nothing)
                        End If
                        ' Leaves the loop so the action fires once, even though parent elements
                        ' are still above the cell.
                        Exit While
                    ElseIf elem.GetType() = GetType(HeaderUIElement) Then
                    ElseIf elem.Control.GetType() = GetType(UltraGrid) Then
                    End If
                    ' A click on text or an editor inside a cell hits a child element, so climbing
                    ' through parents reaches the CellUIElement; the loop ends when the top
                    ' element's parent is Nothing.
                    elem = elem.Parent
                End While
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each non-date criterion is kept only when its checkbox is checked and its ID is greater than
    ''' NUM_0; otherwise the filter fields and label are reset, so a criterion that was never chosen
    ''' or was switched off does not reach the query. Every kept criterion also adds one line to the
    ''' printable description.
    ''' </summary>
    Public Sub SetFilter()
        Try

            ' Starts the description empty on each call, so repeated searches do not pile up old
            ' lines.
            m_FilterIspis = ""

            '***** NON DATE FILTER
            If Me.cbSklasiste.Checked = True And m_Filter.SKLADISTE_ID > NUM_0 Then
                SetIspisFilter("Skladište: " & m_Filter.SKLADISTE)
            Else
                m_Filter.SKLADISTE_ID = 0
                m_Filter.SKLADISTE = ""
                Me.lblSkladiste.Text = ""
            End If

            If Me.cbDokument.Checked = True And m_Filter.DOKUMENT_ID > NUM_0 Then
                SetIspisFilter("Dokument: " & m_Filter.DOKUMENT)
            Else
                m_Filter.DOKUMENT_ID = 0
                m_Filter.DOKUMENT = ""
                Me.lblDokument.Text = ""
            End If

            If Me.cbCompany.Checked = True And m_Filter.CompanyID > NUM_0 Then
                SetIspisFilter("Firma: " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                Me.lblCompany.Text = ""
            End If

            If Me.cbCompany2.Checked = True And m_Filter.NO_COMPANY_ID > NUM_0 Then
                SetIspisFilter("Bez firme: " & m_Filter.NO_COMPANY)
            Else
                m_Filter.NO_COMPANY_ID = 0
                m_Filter.NO_COMPANY = ""
                Me.lblCompany2.Text = ""
            End If

            If Me.cbSO.Checked = True And m_Filter.SO_ID > NUM_0 Then
                ' The sales order line takes its text from the label rather than from
                ' m_Filter.SO_LABEL.
                SetIspisFilter("Prodajni nalog: " & Me.lblSO.Text)
            Else
                m_Filter.SO_ID = 0
                m_Filter.SO_LABEL = ""
                Me.lblSO.Text = ""
            End If

            If Me.cbArtikal.Checked = True And m_Filter.ARTIKL_ID > NUM_0 Then
                SetIspisFilter("Artikl: " & m_Filter.ARTIKL)
            Else
                m_Filter.ARTIKL_ID = 0
                Me.lblArtikl.Text = ""
            End If


            If Me.cbGrupaArtikala.Checked = True And m_Filter.GROUP_ID > NUM_0 Then
                SetIspisFilter("Grupa artikala: " & Me.lblGrupa.Text)
            Else
                m_Filter.GROUP_ID = 0
                Me.lblGrupa.Text = ""
            End If

            If Me.cbGroupMain.Checked = True And m_Filter.GROUP_MAIN_ID > NUM_0 Then
                SetIspisFilter("Nad grupa artikala: " & Me.lblNadGrupa.Text)
            Else
                m_Filter.GROUP_MAIN_ID = 0
                Me.lblNadGrupa.Text = ""
            End If

            'setram datume u filter
            If Me.cbDate.Checked = True Then
                m_Filter.DateFrom = DateToMinHour(Me.dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(Me.dtEnd.Value)
                SetIspisFilter("Dokumenti od " & DateToString(m_Filter.DateFrom, False) & " do " & DateToString(m_Filter.DateTo, False))
            Else
                ' An unchecked date box leaves both dates as Nothing, so no date range is applied.
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If

            ' The description line for this option is the checkbox caption itself.
            If Me.cbRacuni.Checked = True Then
                m_Filter.IS_RACUNI = True
                SetIspisFilter(Me.cbRacuni.Text)
            Else
                m_Filter.IS_RACUNI = False
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Appends one entry and adds a line break only when earlier text exists. For example,
    ''' "Skladište: A" followed by "Artikl: B" gives two lines with no leading break; a value that
    ''' is only whitespace counts as empty and gets no break.
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then m_FilterIspis = m_FilterIspis & vbCrLf
            m_FilterIspis = m_FilterIspis & sMessage
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Order matters: the controls must exist before SetControls and LoadFilter touch them, and
    ''' SetControls must run first so the filter's dates replace the defaults. Select mode then
    ''' shows panSelect instead of pan2.
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, _
                   ByVal iTipSkladista As Integer, Optional ByVal bAutoFindOnLoad As Boolean = False)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        m_TipSkaldista = iTipSkladista
        Me.lblTitle.Text = "Rekapitulacija artikala po skladišnim dokumenatima"

        m_Filter = oFilter
        m_bAutoFindOnLoad = bAutoFindOnLoad
        SetControls()
        LoadFilter()

        bIsSelectActive = bSelectMode
        If (bSelectMode = True) Then
            Me.panSelect.Visible = True
            Me.pan2.Visible = False
        Else
            Me.panSelect.Visible = False
            Me.pan2.Visible = True
        End If
        Me.WindowState = FormWindowState.Maximized

    End Sub

    ''' <summary>
    ''' Turns the stored filter into UI state: for each criterion with a positive ID, it checks the
    ''' box, shows the panel and puts the name in the label. This runs in the constructor while
    ''' m_FORM_LOADED is still False.
    ''' </summary>
    Public Sub LoadFilter()
        Try

            'punim
            If m_Filter.SKLADISTE_ID > 0 Then
                Me.cbSklasiste.Checked = True
                Me.panSkladiste.Visible = True
                Me.lblSkladiste.Text = m_Filter.SKLADISTE
            Else
                Me.cbSklasiste.Checked = False
                Me.panSkladiste.Visible = False
            End If

            If m_Filter.DOKUMENT_ID > 0 Then
                Me.cbDokument.Checked = True
                Me.panDokument.Visible = True
                ' The document name is looked up again from its ID instead of being taken from the
                ' stored name.
                m_Filter.DOKUMENT = GetDocumentNameByID(m_Filter.DOKUMENT_ID)
                Me.lblDokument.Text = m_Filter.DOKUMENT
            Else
                Me.panDokument.Visible = False
            End If

            If m_Filter.CompanyID > 0 Then
                Me.cbCompany.Checked = True
                Me.panCompany.Visible = True
                Me.lblCompany.Text = m_Filter.CompanyName
            Else
                Me.cbCompany.Checked = False
                Me.panCompany.Visible = False
            End If

            If m_Filter.NO_COMPANY_ID > NUM_0 Then
                Me.cbCompany2.Checked = True
                Me.panCompany2.Visible = True
                Me.lblCompany2.Text = m_Filter.NO_COMPANY
            Else
                Me.cbCompany2.Checked = False
                Me.panCompany2.Visible = False
            End If


            If m_Filter.SO_ID > NUM_0 Then
                Me.cbSO.Checked = True
                Me.panSO.Visible = True
                Me.lblSO.Text = m_Filter.SO_LABEL
            Else
                Me.cbSO.Checked = False
                Me.panSO.Visible = False
            End If

            If m_Filter.ARTIKL_ID > NUM_0 Then
                Me.cbArtikal.Checked = True
                Me.panArtical.Visible = True
                Me.lblArtikl.Text = m_Filter.ARTIKL
            Else
                Me.cbArtikal.Checked = False
            End If

            If m_Filter.GROUP_ID > NUM_0 Then
                Me.cbGrupaArtikala.Checked = True
                Me.panGroup.Visible = True
                Me.lblGrupa.Text = m_Filter.GROUP
            Else
                Me.cbGrupaArtikala.Checked = False
            End If

            If m_Filter.GROUP_MAIN_ID > NUM_0 Then
                Me.cbGroupMain.Checked = True
                Me.panArtGroupMain.Visible = True
                Me.lblNadGrupa.Text = m_Filter.GROUP_MAIN
            Else
                Me.cbGroupMain.Checked = False
            End If

            ' The date panel is shown only when the filter carries a start date; the end date is
            ' copied along with it.
            If Not m_Filter.DateFrom.Equals(Nothing) Then
                Me.cbDate.Checked = True
                Me.panDate.Visible = True
                Me.dtStart.Value = m_Filter.DateFrom
                Me.dtEnd.Value = m_Filter.DateTo
            Else
                Me.cbDate.Checked = False
                Me.panDate.Visible = False
            End If

            'racunii
            Me.cbRacuni.Checked = m_Filter.IS_RACUNI
            ' The grouping choice comes from local settings rather than from the filter.
            Me.cmbGroup.SelectedIndex = G_Postavke_LOCAL.RM_GROUP_INDEX

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter opens the detail of the current row, the same as the detail button.
    ''' </summary>
    Private Sub grdAccount_KeyDown(sender As Object, e As KeyEventArgs)
        If (e.KeyCode = System.Windows.Forms.Keys.Enter) Then
            btnDetail_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Rows with a negative PRICE_NETTO are drawn in red; a missing or non-numeric value ends in
    ''' the exception message.
    ''' </summary>
    Private Sub grdAccount_InitializeRow(sender As Object, e As InitializeRowEventArgs)
        Try
            If (e.Row.Cells("PRICE_NETTO").Value < 0) Then
                e.Row.Appearance.ForeColor = Color.Red
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The panel always follows the checkbox, but the company picker opens only after loading, so
    ''' the programmatic check in LoadFilter does not pop it up.
    ''' </summary>
    Private Sub cbCompany_CheckedChanged(sender As Object, e As EventArgs) Handles cbCompany.CheckedChanged
        panCompany.Visible = cbCompany.Checked
        If cbCompany.Checked = True And m_FORM_LOADED = True Then
            btnListComp_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbDate_CheckedChanged(sender As Object, e As EventArgs) Handles cbDate.CheckedChanged
        panDate.Visible = cbDate.Checked
    End Sub

    ''' <summary>
    ''' Column filtering changes the number of visible rows, so the caption count is refreshed.
    ''' </summary>
    Private Sub grdData_AfterRowFilterChanged(sender As Object, e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        SetHeader()
    End Sub

    ''' <summary>
    ''' Counts only rows that pass the grid filter and are not group-by rows; for example, 10 data
    ''' rows with 3 filtered out shows 7. Errors are swallowed, so a failed count never shows a
    ''' message.
    ''' </summary>
    Public Sub SetHeader()
        Try

            Me.grdItems.Text = "Broj stavki u listi: " & Me.grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString

        Catch ex As Exception
        End Try
    End Sub
End Class
