' Shows a grid of per-article stock totals (entries, exits, balance and the VPI and MPI amounts)
' and lets the user narrow it with a shared filter object, m_Filter. The constructor stores that
' filter and calls SetControls and then LoadFilter to copy it onto the checkboxes, panels and
' labels. SetFilter does the reverse: it writes the checked choices back into m_Filter and
' rebuilds the printable summary m_FilterIspis through SetIspisFilter. Clicking a cell button on
' the balance column opens a modal drill-down that gets the same m_Filter, briefly narrowed to
' that row's article. Load styles the form last and sets m_FORM_LOADED, which keeps checkbox
' events raised during construction from opening pickers.
Imports System.Windows.Forms
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global

Partial Public Class frm_RM_IZV_RekapUI_GrupiranoPoArtiklu
    Inherits System.Windows.Forms.Form

#Region "             INIT           "
    ''' <summary>
    ''' Set from the constructor's bSelectMode and read on double-click: True runs btnOK_Click,
    ''' False runs btnDetail_Click.
    ''' </summary>
    Private bIsSelectActive As Boolean = False
    Private CHOSED_NAME As String = ""

    ''' <summary>
    ''' Stays False until the very end of Load, so cbCompany_CheckedChanged does not open the
    ''' company list when LoadFilter checks cbCompany from inside the constructor.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False
    Private FILTER_ACTIVE As Boolean = False

    ''' <summary>
    ''' Applies the global panel and form colours and the shared title, label and link styles from
    ''' mod_GUI, then sets tooltips; lblResult is the only label styled with True as the second
    ''' argument.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(sender As Object, e As System.EventArgs) _
        Handles Me.Load

        pan1.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
        pan2.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
        SplitContainer1.Panel2.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
        Me.BackColor = DRATATO.mod_Global.Var_Color_FormBackground

        DRATATO.mod_GUI.SET_GUI_TITLE_MAIN(Me.lblTitle)
        DRATATO.mod_GUI.SET_GUI_TITLE_SMALL(Me.lblTitle2)
        DRATATO.mod_GUI.SET_GUI_TITLE_SMALL(Me.lblTitle1)

        DRATATO.mod_GUI.SET_GUI_LABEL_VALUE(Me.lblArtikl, False)

        DRATATO.mod_GUI.SET_GUI_LABEL_LINK(Me.lblCompany, False)
        DRATATO.mod_GUI.SET_GUI_LABEL_LINK(Me.lblCompany2, False)
        DRATATO.mod_GUI.SET_GUI_LABEL_VALUE(Me.lblDokument, False)
        DRATATO.mod_GUI.SET_GUI_LABEL_VALUE(Me.lblSkladiste, False)
        DRATATO.mod_GUI.SET_GUI_LABEL_VALUE(Me.lblResult, True)
        DRATATO.mod_GUI.SET_GUI_LABEL_VALUE(Me.lblSO, False)

        DRATATO.mod_GUI.SET_GUI_LABEL_VALUE(Me.lblGrupa, False)
        DRATATO.mod_GUI.SET_GUI_LABEL_VALUE(Me.lblNadGrupa, False)


        ttInfo.SetToolTip(btnAdd, "Novi skladišni dokument")
        ttInfo.SetToolTip(btnDetail, "Detalji skladišnog dokument")
        ttInfo.SetToolTip(btnExportExcel, "Izvoz liste u excel dokument")


        ' Set last so that the styling calls above cannot trigger the CheckedChanged-driven
        ' pickers.
        Me.m_FORM_LOADED = True
    End Sub

    ''' <summary>
    ''' Gives the date pickers a default range from the first day of the current month to now; for
    ''' example, at 14:30 on the 17th, dtStart is the 1st at midnight and dtEnd is the 17th at
    ''' 14:30. The constructor calls this before LoadFilter, so dates already stored in the filter
    ''' override these defaults.
    ''' </summary>
    Public Sub SetControls()
        Try

            Me.dtEnd.Value = Now
            Me.dtStart.Value = New DateTime(Now.Year, Now.Month, 1)
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Escape closes the form and stops there; any other key goes to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) _
     Handles MyBase.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If

        ShowPrecaci(e)
    End Sub

    Private Sub grdUsers_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.AfterRowActivate


        Try
            ' Selects the row that just became active, so the active row and the selection stay
            ' the same row.
            Me.grdItems.ActiveRow.Selected = True
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' A cell button on ART_NAZIV opens the article detail for the row's ART_ID; one on STANJE
    ''' opens the drill-down form. Clicks on any other column do nothing.
    ''' </summary>
    Private Sub grdOffers_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            Dim ID As Integer

            If e.Cell.Column.Key = "ART_NAZIV" Then
                ID = DRATATO.mod_Global.GetValue(Me.grdItems.ActiveRow, "ART_ID")

                ShowArticalDetail(ID, 0)

            ElseIf e.Cell.Column.Key = "STANJE" Then
                ID = DRATATO.mod_Global.GetValue(Me.grdItems.ActiveRow, "ART_ID")
                ' Rows whose ART_ID is zero or negative are ignored, so the drill-down only opens
                ' for a real article.
                If ID > 0 Then
                    ' The article ID and name are saved here because m_Filter is shared with the
                    ' dialog and is changed in place below.
                    Dim iOldArtiklID As Integer = Me.m_Filter.ARTIKL_ID
                    Dim sOldArtikl As String = Me.m_Filter.ARTIKL
                    Me.m_Filter.ARTIKL_ID = ID
                    Me.m_Filter.ARTIKL = DRATATO.mod_Global.GetValue(Me.grdItems.ActiveRow, "ART_NAZIV")
                    ' When rows are grouped by partner, a row stands for one partner and article
                    ' pair, so the partner is also pushed into the filter to keep the drill-down
                    ' to that pair.
                    If Me.m_Filter.IS_GROUP_BY = True Then
                        Me.m_Filter.CompanyID = DRATATO.mod_Global.GetValue(Me.grdItems.ActiveRow, "COMPANY_ID")
                        Me.m_Filter.CompanyName = DRATATO.mod_Global.GetValue(Me.grdItems.ActiveRow, "PARTNER_NAME")
                    End If

                    ' The dialog gets this form's own m_Filter object and is shown modally; it is
                    ' disposed right after it closes, before the filter is restored.
                    Dim s As New frm_RM_IZV_RekapSklDocPoArtiklima(Me.m_Filter, False, CInt(DOC_TYPE_ENUM.DOC_TYPE_RAČUNNARUČITELJA), True)
                    s.ShowDialog()
                    s.Dispose()
                    ' The article filter in effect before the drill-down is restored after the
                    ' dialog closes, so the next refresh is not limited to the article just drilled
                    ' into; the partner values copied above stay in m_Filter.
                    Me.m_Filter.ARTIKL_ID = iOldArtiklID
                    Me.m_Filter.ARTIKL = sOldArtikl
                End If

            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the grid element under the mouse and walks up through its parents. It acts only if a
    ''' cell element is found on the way. Double-clicks on headers or empty grid space reach the top
    ''' of the chain, where Parent is Nothing, and do nothing.
    ''' </summary>
    Private Sub grdUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.DoubleClick
        Try

            ' Cursor.Position is in screen coordinates, and ElementFromPoint needs grid client
            ' coordinates, so the point is converted first.
            Dim myPoint As Point = Cursor.Position
            myPoint = grdItems.PointToClient(myPoint)

            Dim myUiElement As Infragistics.Win.UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(myPoint)

            If Not myUiElement Is Nothing Then

                While (Not myUiElement Is Nothing)

                    If myUiElement.GetType() Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then


                        ' In select mode a double-click confirms the choice; otherwise it opens
                        ' the details.
                        If bIsSelectActive Then
                            btnOK_Click(Nothing, Nothing)
                        Else
                            btnDetail_Click(Nothing, Nothing)
                        End If

                        Exit Sub

                    ElseIf myUiElement.GetType() Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then

                    ElseIf myUiElement.Control.GetType() Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then

                    End If

                    myUiElement = myUiElement.Parent

                End While
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds m_FilterIspis from empty and applies each criterion only when its checkbox is
    ''' checked and its ID is above zero. Otherwise the ID and text are cleared and the label
    ''' blanked, so an unchecked box throws away an earlier choice. For example, a checked cbCompany
    ''' with CompanyID = 0 ends with CompanyID 0, an empty name and no "Firma:" line. The summary
    ''' lines appear in the order of these checks.
    ''' </summary>
    Public Sub SetFilter()
        Try
            m_FilterIspis = ""

            If cbSklasiste.Checked And m_Filter.SKLADISTE_ID > 0 Then
                SetIspisFilter("Skladište: " & m_Filter.SKLADISTE)
            Else
                m_Filter.SKLADISTE_ID = 0
                m_Filter.SKLADISTE = ""
                lblSkladiste.Text = ""
            End If

            If cbDokument.Checked And m_Filter.DOKUMENT_ID > 0 Then
                SetIspisFilter("Dokument: " & m_Filter.DOKUMENT)
            Else
                m_Filter.DOKUMENT_ID = 0
                m_Filter.DOKUMENT = ""
                lblDokument.Text = ""
            End If


            If cbCompany.Checked And m_Filter.CompanyID > 0 Then
                SetIspisFilter("Firma: " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If
            If cbCompany2.Checked And m_Filter.NO_COMPANY_ID > 0 Then
                SetIspisFilter("Bez firme: " & m_Filter.NO_COMPANY)
            Else
                m_Filter.NO_COMPANY_ID = 0
                m_Filter.NO_COMPANY = ""
                lblCompany2.Text = ""
            End If

            If cbSO.Checked And m_Filter.SO_ID > 0 Then
                SetIspisFilter("Prodajni nalog: " & lblSO.Text)
            Else
                m_Filter.SO_ID = 0
                m_Filter.SO_LABEL = ""
                lblSO.Text = ""
            End If


            ' In the else branch only ARTIKL_ID and the label are cleared; m_Filter.ARTIKL keeps
            ' its text.
            If cbArtikal.Checked And m_Filter.ARTIKL_ID > 0 Then
                SetIspisFilter("Artikl: " & m_Filter.ARTIKL)

            Else
                m_Filter.ARTIKL_ID = 0
                lblArtikl.Text = ""
            End If

            If cbGrupaArtikala.Checked And m_Filter.GROUP_ID > 0 Then
                SetIspisFilter("Grupa artikala: " & lblGrupa.Text)

            Else
                m_Filter.GROUP_ID = 0
                lblGrupa.Text = ""
            End If

            If cbGroupMain.Checked And m_Filter.GROUP_MAIN_ID > 0 Then
                SetIspisFilter("Nad grupa artikala: " & lblNadGrupa.Text)

            Else
                m_Filter.GROUP_MAIN_ID = 0
                lblNadGrupa.Text = ""
            End If


            ' With the box checked, both picker values go through the Mod_Main hour helpers before
            ' being stored. Unchecked, both bounds become Date.MinValue, which LoadFilter reads as
            ' no date filter.
            If cbDate.Checked Then
                m_Filter.DateFrom = Mod_Main.DateToMinHour(dtStart.Value)
                m_Filter.DateTo = Mod_Main.DateToMaxHour(dtEnd.Value)
                SetIspisFilter("Dokumenti od " & Mod_Main.DateToString(m_Filter.DateFrom, False) & " do " & Mod_Main.DateToString(m_Filter.DateTo, False))
            Else
                m_Filter.DateFrom = Date.MinValue
                m_Filter.DateTo = Date.MinValue
            End If


            ' These two flags are always written, checked or not, so a stale True in m_Filter
            ' cannot survive a call. IS_GROUP_BY later decides whether the STANJE drill-down
            ' copies the partner.
            If cbRacuni.Checked Then
                m_Filter.IS_RACUNI = True
                SetIspisFilter(cbRacuni.Text)
            Else
                m_Filter.IS_RACUNI = False
            End If

            If cbGroupByCompany.Checked Then
                m_Filter.IS_GROUP_BY = True
                SetIspisFilter(cbGroupByCompany.Text)
            Else
                m_Filter.IS_GROUP_BY = False
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one line to m_FilterIspis and puts a CRLF in front only when the text so far is not
    ''' blank after trimming. For example, "" plus "Artikl: X" gives "Artikl: X", and adding "Firma:
    ''' Y" then gives "Artikl: X", CRLF, "Firma: Y". It depends on SetFilter clearing m_FilterIspis
    ''' first.
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try

            If Me.m_FilterIspis.Trim <> "" Then
                Me.m_FilterIspis = Me.m_FilterIspis & vbCrLf
            End If
            Me.m_FilterIspis = Me.m_FilterIspis & sMessage
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' InitializeComponent must run before any control is touched. m_Filter is assigned before
    ''' LoadFilter, which reads it, and SetControls runs before LoadFilter so that saved dates win
    ''' over the defaults. Select mode shows panSelect and hides pan2, normal mode does the
    ''' opposite, and the form opens maximised.
    ''' </summary>
    Public Sub New(ByVal oFilter As DRATATO.BASE_FILTER, ByVal bSelectMode As Boolean, ByVal iTipSkladista As Integer)

        ' This call is required by the designer.
        InitializeComponent()


        Me.m_TipSkaldista = iTipSkladista
        Me.lblTitle.Text = "Rekapitulacija ulaza /izlaza grupirano po artikalu"

        ' Add any initialization after the InitializeComponent() call.
        Me.m_Filter = oFilter

        Me.SetControls()
        Me.LoadFilter()
        Me.bIsSelectActive = bSelectMode


        If bSelectMode = True Then
            Me.panSelect.Visible = True
            Me.pan2.Visible = False
        Else
            Me.panSelect.Visible = False
            Me.pan2.Visible = True
        End If

        Me.WindowState = FormWindowState.Maximized


    End Sub

    ''' <summary>
    ''' Copies m_Filter onto the form: every ID above zero checks its box, shows its panel and fills
    ''' its label. A zero ID unchecks the box and hides the panel. The date filter counts as set
    ''' whenever DateFrom is not DateTime.MinValue, the same marker SetFilter writes.
    ''' </summary>
    Public Sub LoadFilter()
        Try
            If m_Filter.SKLADISTE_ID > 0 Then
                Me.cbSklasiste.Checked = True
                Me.panSkladiste.Visible = True
                Me.lblSkladiste.Text = m_Filter.SKLADISTE
            Else
                Me.cbSklasiste.Checked = False
                Me.panSkladiste.Visible = False
            End If

            If m_Filter.CompanyID > 0 Then
                Me.cbCompany.Checked = True
                Me.panCompany.Visible = True
                Me.lblCompany.Text = m_Filter.CompanyName
            Else
                Me.cbCompany.Checked = False
                Me.panCompany.Visible = False
            End If

            If m_Filter.SO_ID > 0 Then
                Me.cbSO.Checked = True
                Me.panSO.Visible = True
                Me.lblSO.Text = m_Filter.SO_LABEL
            Else
                Me.cbSO.Checked = False
                Me.panSO.Visible = False
            End If


            If m_Filter.NO_COMPANY_ID > 0 Then
                Me.cbCompany2.Checked = True
                Me.panCompany2.Visible = True
                Me.lblCompany2.Text = m_Filter.NO_COMPANY
            Else
                Me.cbCompany2.Checked = False
                Me.panCompany2.Visible = False
            End If


            If Not m_Filter.DateFrom.Equals(DateTime.MinValue) Then
                Me.cbDate.Checked = True
                Me.panDate.Visible = True
                Me.dtStart.Value = m_Filter.DateFrom
                Me.dtEnd.Value = m_Filter.DateTo
            Else
                Me.cbDate.Checked = False
                Me.panDate.Visible = False
            End If


            If Me.m_Filter.DOKUMENT_ID > 0 Then
                Me.cbDokument.Checked = True
                Me.panDokument.Visible = True
                ' The document name is looked up again by ID and written back into the filter, so
                ' the label and later summary text use the looked-up name rather than whatever
                ' text the filter held.
                m_Filter.DOKUMENT = mod_Functions.GetDocumentNameByID(m_Filter.DOKUMENT_ID)
                Me.lblDokument.Text = m_Filter.DOKUMENT

            Else
                Me.panDokument.Visible = False
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub grdAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter opens the details of the current row, the same action as a double-click outside
        ' select mode.
        If e.KeyCode = Keys.Enter Then
            btnDetail_Click(Nothing, Nothing)
        End If

    End Sub


    Private Sub grdAccount_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        Try
            ' Any row whose PRICE_NETTO value is negative is drawn in red; the comparison is made
            ' on the cell's untyped Value.
            If e.Row.Cells("PRICE_NETTO").Value < 0 Then
                e.Row.Appearance.ForeColor = Color.Red

            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The company panel follows the checkbox. When the user checks it after load, the company
    ''' picker opens at once. During construction m_FORM_LOADED is still False, so LoadFilter's
    ''' checking only shows the panel.
    ''' </summary>
    Private Sub cbCompany_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbCompany.CheckedChanged
        Me.panCompany.Visible = Me.cbCompany.Checked

        If cbCompany.Checked And Me.m_FORM_LOADED Then
            Me.btnListComp_Click(Nothing, Nothing)
        End If


    End Sub

    Private Sub cbDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDate.CheckedChanged
        Me.panDate.Visible = Me.cbDate.Checked
    End Sub


    Private Sub grdData_AfterRowFilterChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        ' Refreshes the row count in the grid caption whenever a column filter changes.
        Me.SetHeader()
    End Sub

    ''' <summary>
    ''' Counts only rows that pass the column filters and are not group-by header rows, and shows
    ''' that count as the grid caption. Any exception is swallowed, leaving the previous caption.
    ''' </summary>
    Public Sub SetHeader()
        Dim iBrojstavki As Integer
        Try
            iBrojstavki = Me.grdItems.Rows.GetFilteredInNonGroupByRows.Length
            Me.grdItems.Text = "Broj stavki u listi: " & iBrojstavki.ToString

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets up group-by view and clears existing sorts and summaries before defining the columns,
    ''' so layout settings and summaries do not pile up when the layout is initialised again.
    ''' PARTNER_NAME is the only column whose settings depend on the filter, through
    ''' m_Filter.IS_GROUP_BY. The quantity and amount columns from ULAZ to MPI are the ones passed
    ''' True in the twelfth argument, and their positions start at 20, after the descriptive columns
    ''' at 0 to 7.
    ''' </summary>
    Private Sub grdOffers_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try

            DRATATO.mod_GUI.GridSettingsColors(Me.grdItems, True)
            Me.grdItems.DisplayLayout.GroupByBox.Prompt = "Dovucite kolonu po kojoj želite grupirati rezultate!"

            Me.grdItems.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
            Me.grdItems.DisplayLayout.Bands(0).SortedColumns.Clear()
            Me.grdItems.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            Me.grdItems.DisplayLayout.Bands(0).Summaries.Clear()


            DRATATO.mod_GUI.GridSettingsColumns(Me.grdItems, "PARTNER_NAME", "Partner", 90, 0, Infragistics.Win.HAlign.Left, Nothing, False, m_Filter.IS_GROUP_BY, 0, False, False, False, False)
            DRATATO.mod_GUI.GridSettingsColumns(Me.grdItems, "ART_NAZIV", "Artikal", 90, 1, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            DRATATO.mod_GUI.GridSettingsColumns(Me.grdItems, "AG_NAME", "Grupa artikala", 90, 2, Infragistics.Win.HAlign.Left, Nothing)
            DRATATO.mod_GUI.GridSettingsColumns(Me.grdItems, "ART_SIFRA", "Šifra", 80, 3, Infragistics.Win.HAlign.Left, Nothing)
            DRATATO.mod_GUI.GridSettingsColumns(Me.grdItems, "ART_MJERA", "Mjera", 60, 4, Infragistics.Win.HAlign.Left, Nothing)
            DRATATO.mod_GUI.GridSettingsColumns(Me.grdItems, "ART_PRICE", "VPC", 60, 5, Infragistics.Win.HAlign.Right, "#,##0.00##", False, True, 0, False, False, False, False)
            DRATATO.mod_GUI.GridSettingsColumns(Me.grdItems, "TAX_NAME", "Porezna tarifa", 70, 6, Infragistics.Win.HAlign.Left, Nothing)
            DRATATO.mod_GUI.GridSettingsColumns(Me.grdItems, "ART_MPC", " MPC", 60, 7, Infragistics.Win.HAlign.Right, "#,##0.00##", False, True, 0, False, False, False, False)

            DRATATO.mod_GUI.GridSettingsColumns(Me.grdItems, "ART_IS_KOMISIJA", "Komisija", 60, 20, Infragistics.Win.HAlign.Center, Nothing)
            DRATATO.mod_GUI.GridSettingsColumns(Me.grdItems, "ULAZ", "Ulaz", 60, 21, Infragistics.Win.HAlign.Right, "#,##0.00##", False, True, 0, False, False, True, False)
            DRATATO.mod_GUI.GridSettingsColumns(Me.grdItems, "IZLAZ", "Izlaz", 60, 22, Infragistics.Win.HAlign.Right, "#,##0.00##", False, True, 0, False, False, True, False)
            DRATATO.mod_GUI.GridSettingsColumns(Me.grdItems, "STANJE", "Stanje", 60, 23, Infragistics.Win.HAlign.Right, "#,##0.00##", True, True, 0, False, False, True, False)
            DRATATO.mod_GUI.GridSettingsColumns(Me.grdItems, "VPI", " VPI", 60, 24, Infragistics.Win.HAlign.Right, "#,##0.00##", False, True, 0, False, False, True, False)
            DRATATO.mod_GUI.GridSettingsColumns(Me.grdItems, "MPI", " MPI", 60, 25, Infragistics.Win.HAlign.Right, "#,##0.00##", False, True, 0, False, False, True, False)

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub



#End Region

End Class
