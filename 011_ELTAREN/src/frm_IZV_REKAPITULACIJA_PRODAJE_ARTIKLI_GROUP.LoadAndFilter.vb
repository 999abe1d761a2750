' Shows a grid of sales totals per article and lets the user narrow it with a set of optional
' criteria. The constructor stores the incoming BASE_FILTER in m_Filter and calls LoadFilter,
' which copies its values into checkboxes, panels and labels. SetFilter does the reverse: it reads
' the controls back into m_Filter and builds m_FilterIspis, a readable list of the active
' criteria. On load the form is styled, SetControls runs and btnFind_Click performs the first
' search. Grid events map column sorts onto m_dvResult, open details or confirm a choice on
' double-click, and keep the row count in the grid caption.
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing.Printing
Imports Infragistics.Win
Imports DRATATO
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v3


Partial Public Class frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_GROUP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set from the constructor's bSelectMode; a double-click on a cell calls btnOK_Click when this
    ''' is True and btnDetail_Click otherwise.
    ''' </summary>
    Public bIsSelectActive As Boolean = False
    Public CHOSED_BILL_NAME As String = ""

    ''' <summary>
    ''' Set to True only at the end of Load, after the first btnFind_Click has returned.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False

    Private _IS_FIRST As Boolean = True

    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panSelect.BackColor = Var_Color_PanelBackground
        SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_FormBackground

        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle1)

        SET_GUI_LABEL_VALUE(lblPoslovniProstor)
        SET_GUI_LABEL_VALUE(lblGrupa)
        SET_GUI_LABEL_VALUE(lblUserAssign)
        SET_GUI_LABEL_VALUE(lblOznaka_NU)
        SET_GUI_LABEL_VALUE(lblResult, True)
        SET_GUI_LABEL_VALUE(lblArtikl)
        SET_GUI_LABEL_VALUE(lblNadGrupa)
        SET_GUI_LABEL_LINK(lblCompanyKupac)
        SET_GUI_LABEL_LINK(lblCompanyDobavljac)

        SET_GUI_TEXTBOX(txtFind, True, True, False)

        ' SetControls runs before the first search, and m_FORM_LOADED is still False while that
        ' search runs.
        SetControls()
        btnFind_Click(Nothing, Nothing)
        m_FORM_LOADED = True

        ttInfo.SetToolTip(btnFilter, "Filtriranje liste")

    End Sub

    Public Sub SetControls()
        Try


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' GUI
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">KeyEventArgs</param>
    ''' <remarks>Event</remarks>
    Private Sub frm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form; every other key goes to ShowPrecaci.
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
            Return
        Else
            ShowPrecaci(e)
        End If
    End Sub


#Region "GRID Event"


    Private Sub grdUsers_AfterRowActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdItems.AfterRowActivate

        Try
            ' Selects each row as it is activated, so the selection follows both clicks and
            ' keyboard moves.
            grdItems.ActiveRow.Selected = True

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    Private Sub grdItems_AfterSortChange(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles grdItems.AfterSortChange
        Try
            ' When the user removes every sort, there is no column to read, so m_dvResult.Sort is
            ' left as it was.
            If (grdItems.DisplayLayout.Bands(0).SortedColumns.Count = 0) Then
                Return
            End If
            ' Only the first sorted column sets the view sort. For example, sorting ART_NAZIV
            ' descending gives m_dvResult.Sort = "ART_NAZIV DESC".
            Dim coll As Infragistics.Win.UltraWinGrid.UltraGridColumn = e.Band.SortedColumns(0)
            Dim m_sort As String = " ASC"
            If (coll.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending) Then
                m_sort = " ASC"
            Else
                m_sort = " DESC"
            End If

            ' BL_LABEL is never sorted directly. The grid sort is replaced with BL_GODINA and then
            ' BL_BROJ, with True as the descending argument. BL_BROJ and BL_GODINA also return
            ' here, so for these three keys the grid's own sort applies and m_dvResult.Sort is not
            ' touched.
            If (coll.Key = "BL_LABEL") Then
                grdItems.DisplayLayout.Bands(0).SortedColumns.Clear()
                grdItems.DisplayLayout.Bands(0).SortedColumns.Add("BL_GODINA", True)
                grdItems.DisplayLayout.Bands(0).SortedColumns.Add("BL_BROJ", True)
                Return
            ElseIf (coll.Key = "BL_BROJ") Then
                Return
            ElseIf (coll.Key = "BL_GODINA") Then
                Return
            End If

            m_dvResult.Sort = coll.Key & m_sort

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


    Private Sub grdOffers_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton

        Try
            ' The ART_NAZIV cell button opens the same detail view as btnDetail_Click.
            If (e.Cell.Column.Key = "ART_NAZIV") Then
                btnDetail_Click(Nothing, Nothing)
                Return
            ElseIf (e.Cell.Column.Key = "ART_NORMATIV_ID") Then


                ' The id is read from grdItems.ActiveRow, not from e.Cell. If the value cannot be
                ' converted to Integer, the exception message is shown.
                Dim iNormativID As Integer = CType(GetValue(grdItems.ActiveRow, "ART_NORMATIV_ID"), Integer)
                ShowNormativDetail(iNormativID)
                Return

            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub grdUsers_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdItems.DoubleClick
        Try
            ' Converts the cursor's screen position to grid client coordinates, so the element
            ' under the pointer can be found.
            Dim p As Point = System.Windows.Forms.Cursor.Position


            p = grdItems.PointToClient(p)
            'pogledati sta je u pitanju
            Dim ui As UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(p)


            If (ui Is Nothing) Then
                Return
            End If

            ' Walks up from the element under the pointer through its parents. Only reaching a
            ' CellUIElement triggers an action. Headers, scrollbars and empty grid space run out
            ' of parents and do nothing.
            While (Not ui Is Nothing)
                If (ui.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement)) Then


                    If bIsSelectActive Then
                        btnOK_Click(Nothing, Nothing)
                    Else
                        btnDetail_Click(Nothing, Nothing)
                    End If
                    Return
                ElseIf (ui.GetType Is GetType(HeaderUIElement)) Then
                ElseIf (ui.Control.GetType Is GetType(UltraGrid)) Then
                End If
                ui = ui.Parent
            End While

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


#End Region

#Region "Utility"

    ''' <summary>
    ''' Each optional criterion is kept only when its checkbox is ticked and an id above zero was
    ''' chosen. Otherwise the id, the name where one exists and the label are cleared. Each kept
    ''' criterion adds one line to m_FilterIspis through SetIspisFilter.
    ''' </summary>
    Public Sub SetFilter()
        Try
            'napraviti za svako polje filter


            m_FilterIspis = ""
            m_FilterIspis = ""
            If txtFind.Text.Trim <> "" Then
                m_Filter.FindString = txtFind.Text.Trim
                SetIspisFilter(stat_lblFIND_text.Text & " '" & m_Filter.FindString & "'")

            Else
                m_Filter.FindString = ""
            End If


            If cbPoslovniProstor.Checked And m_Filter.POSLOVNI_PROSTOR_ID > 0 Then
                SetIspisFilter("Poslovni prostor: " & m_Filter.POSLOVNI_PROSTOR)
            Else
                m_Filter.POSLOVNI_PROSTOR_ID = 0
                m_Filter.POSLOVNI_PROSTOR = ""
                lblPoslovniProstor.Text = ""
            End If

            If cbNaplatniUredjaj.Checked And m_Filter.NAPLATNI_UREDJAJ_ID > 0 Then
                SetIspisFilter("Naplatni uređaj: " & m_Filter.NAPLATNI_UREDJAJ)
            Else
                m_Filter.NAPLATNI_UREDJAJ_ID = 0
                m_Filter.NAPLATNI_UREDJAJ = ""
                lblOznaka_NU.Text = ""
            End If

            ' The article type is always added to the text and its index stored, whatever the
            ' checkboxes say.
            SetIspisFilter("Tip artikla: " & cmbArticleType.Text)
            m_Filter.INDEX = cmbArticleType.SelectedIndex

            If cbArtikal.Checked And m_Filter.ARTIKL_ID > 0 Then
                SetIspisFilter("Artikl: " & m_Filter.ARTIKL)
            Else
                m_Filter.ARTIKL_ID = 0
                lblArtikl.Text = ""
            End If

            If cbGrupaArtikala.Checked And m_Filter.GROUP_ID > 0 Then
                ' The group description comes from the label text rather than from a field of
                ' m_Filter.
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


            If cbCompanyKupac.Checked And m_Filter.CompanyID > 0 Then
                SetIspisFilter("Partner/Kupac: " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompanyKupac.Text = ""
            End If

            If cbCompanyDobavljac.Checked And m_Filter.CompanyID_DOBAVLJAC > 0 Then
                SetIspisFilter("Dobavljač: " & m_Filter.CompanyName_DOBAVLJAC)
            Else
                m_Filter.CompanyID_DOBAVLJAC = 0
                m_Filter.CompanyName_DOBAVLJAC = ""
                lblCompanyDobavljac.Text = ""
            End If

            If cbUser.Checked And m_Filter.KorisnikID > 0 Then
                SetIspisFilter("Dokument sastavio: " & m_Filter.Korisnik)
            Else
                m_Filter.KorisnikID = 0
                lblUserAssign.Text = ""
            End If


            ' An unchecked date box stores Nothing, which is Date.MinValue. LoadFilter reads that
            ' value as "no date range".
            If (cbDate.Checked) Then
                m_Filter.DateFrom = dtStart.Value
                m_Filter.DateTo = dtEnd.Value
                SetIspisFilter("Razdoblje od " & Mod_Main.DateToString(m_Filter.DateFrom, True) & " do " & Mod_Main.DateToString(m_Filter.DateTo, True))
            Else
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If

            ' 1 means the criterion is on and -1 means it is off; LoadFilter ticks the box only
            ' for values above 0.
            If cbKomisioniArtikli.Checked Then
                SetIspisFilter(cbKomisioniArtikli.Text)
                m_Filter.ARTIKL_IS_KOMISIJA = 1
            Else
                m_Filter.ARTIKL_IS_KOMISIJA = -1
            End If


            If cbArtikalProizvodnja.Checked Then
                SetIspisFilter(cbArtikalProizvodnja.Text)
                m_Filter.ARTIKL_WITH_NORMATIV = 1
            Else
                m_Filter.ARTIKL_WITH_NORMATIV = -1
            End If


            ' CHOSED_OPTION is 1 when rbNaruciteljProjekta is checked and 2 in every other case.
            If (rbNaruciteljProjekta.Checked) Then
                m_Filter.CHOSED_OPTION = 1
            Else
                m_Filter.CHOSED_OPTION = 2
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Appends one criterion per line with no leading break. For example, "A" followed by "B" gives
    ''' "A" &amp; vbCrLf &amp; "B". Text that is empty after trimming counts as empty, so no break
    ''' is added after it.
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim() <> "" Then
                m_FilterIspis &= vbCrLf
            End If
            m_FilterIspis &= sMessage

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Dim FILTER_ACTIVE As Boolean = False

    Public bIsInAction As Boolean = False

    ''' <summary>
    ''' m_Filter must be assigned before LoadFilter, because LoadFilter reads every value from it.
    ''' Multi-select turns on extended row selection and shows cbSelectAll. Select mode shows
    ''' panSelect instead of pan2.
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, Optional ByVal bMultiSelect As Boolean = False)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        lblTitle.Text = "Rekapitulacija prodaje po artiklima"
        m_Filter = oFilter
        LoadFilter()

        If bMultiSelect Then
            grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
            cbSelectAll.Visible = True
        Else
            grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
            cbSelectAll.Visible = False
        End If


        bIsSelectActive = bSelectMode


        If bSelectMode Then
            panSelect.Visible = True
            pan2.Visible = False
        Else
            panSelect.Visible = False
            pan2.Visible = True
        End If

        Me.WindowState = FormWindowState.Maximized

        ' Add any initialization after the InitializeComponent() call.
    End Sub


    ''' <summary>
    ''' Pushes m_Filter into the controls. A criterion with an id above zero gets its box ticked,
    ''' its panel shown and its label filled. Only the criteria listed below are restored here.
    ''' </summary>
    Public Sub LoadFilter()
        Try
            If m_Filter.POSLOVNI_PROSTOR_ID > 0 Then
                cbPoslovniProstor.Checked = True
                panPoslovniProstor.Visible = True
                lblPoslovniProstor.Text = m_Filter.POSLOVNI_PROSTOR
            Else
                panPoslovniProstor.Visible = False
            End If


            If m_Filter.NAPLATNI_UREDJAJ_ID > 0 Then
                cbNaplatniUredjaj.Checked = True
                panNU.Visible = True
                lblOznaka_NU.Text = m_Filter.NAPLATNI_UREDJAJ
            Else
                cbNaplatniUredjaj.Checked = False
                panNU.Visible = False
            End If

            ' Date.MinValue marks "no range", which matches what SetFilter stores when cbDate is
            ' unticked.
            If Not m_Filter.DateFrom.Equals(Date.MinValue) Then
                cbDate.Checked = True
                panDate.Visible = True
                dtStart.Value = m_Filter.DateFrom
                dtEnd.Value = m_Filter.DateTo
            Else
                cbDate.Checked = False
                panDate.Visible = False
            End If


            If m_Filter.GROUP_ID > 0 Then
                panGroup.Visible = True
                lblGrupa.Text = m_Filter.GROUP
                cbGrupaArtikala.Checked = True
            Else
                panGroup.Visible = False
                cbGrupaArtikala.Checked = False
            End If

            If m_Filter.ARTIKL_IS_KOMISIJA > 0 Then
                cbKomisioniArtikli.Checked = True
            Else
                cbKomisioniArtikli.Checked = False
            End If

            If m_Filter.ARTIKL_WITH_NORMATIV > 0 Then
                cbArtikalProizvodnja.Checked = True
            Else
                cbArtikalProizvodnja.Checked = False
            End If

            ' An index outside the combo's item range throws; the message is then shown and the
            ' rest of the restore is skipped.
            cmbArticleType.SelectedIndex = m_Filter.INDEX


            If m_Filter.CompanyID_DOBAVLJAC > 0 Then
                cbCompanyDobavljac.Checked = True
                panCompanyDobavljac.Visible = True
                lblCompanyDobavljac.Text = m_Filter.CompanyName_DOBAVLJAC
            Else
                cbCompanyDobavljac.Checked = False
                panCompanyDobavljac.Visible = False
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    Private Sub grdAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter opens the detail view for the current row.
        If e.KeyCode = Keys.Enter Then
            btnDetail_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub grdAccount_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        Try


            ' Rows with a negative PRICE_NETTO are shown in red. The cell value is compared
            ' late-bound, so a non-numeric value throws and its message is shown.
            If e.Row.Cells("PRICE_NETTO").Value < 0 Then
                e.Row.Appearance.ForeColor = Color.Red
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub cbDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDate.CheckedChanged
        ' The date pickers are visible only while the date criterion is ticked.
        panDate.Visible = cbDate.Checked

    End Sub

    Private Sub grdItems_InitializeGroupByRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeGroupByRowEventArgs) Handles grdItems.InitializeGroupByRow


        Try
            ' The group-by caption uses the AG_NAME of the group's first child row. Any error here
            ' is swallowed, and the default caption stays.
            If e.Row.Column.Key = "AG_NAME" Then
                e.Row.Description = "Grupa artikala: " + e.Row.GetChild(ChildRow.First).Cells("AG_NAME").Value
            End If
        Catch ex As Exception
        End Try

    End Sub


    Private Sub grdData_AfterRowFilterChanged(sender As Object, e As AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        ' Recounts after every filter change, so the caption matches the rows the user can see.
        SetHeader()
    End Sub

    Public Sub SetHeader()
        Try
            ' Counts only data rows that pass the grid filter, leaving out group-by rows. For
            ' example, 120 rows filtered down to 35 gives "Broj stavki u listi: 35".
            grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows().Length.ToString()
        Catch ex As Exception

        End Try
    End Sub

End Class
