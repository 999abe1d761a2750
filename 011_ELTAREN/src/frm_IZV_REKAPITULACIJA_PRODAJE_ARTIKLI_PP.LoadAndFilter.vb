' Shows a sales recap per article for one shared filter object, m_Filter, and lets the user open
' an article or, in select mode, pick one. The constructor stores the filter and LoadFilter copies
' its values into the checkboxes, labels and panels. The Load handler then styles the controls,
' applies the grouping choice in SetControls and runs btnFind_Click for the first load. SetFilter
' works the other way: it reads the controls back into m_Filter, drops every criterion whose box
' is unchecked, and builds the printable summary m_FilterIspis through SetIspisFilter. Grid events
' send double-clicks and cell buttons to the detail or OK action and turn sort clicks into a sort
' on m_dvResult.
Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Excel
Imports Microsoft.Reporting.WinForms
Imports DRATATO
Imports DRATATO.Mod_GUI_IMG
Imports DRATATO.UltraToolbarTranslation
Imports DRATATO.UltraGridTranslation
Imports Newtonsoft.Json

Partial Public Class frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_PP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by the constructor before Load runs. It decides whether a double-click confirms a
    ''' selection or opens the detail, and it makes SetControls lock the grouping options.
    ''' </summary>
    Public bIsSelectActive As Boolean = False
    Public CHOSED_BILL_NAME As String = ""
    ''' <summary>
    ''' Becomes true only at the end of Load, after the first btnFind_Click has already run.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False
    Private _IS_FIRST As Boolean = True
    Private FILTER_ACTIVE As Boolean = False
    Private bIsInAction As Boolean = False

#Region " FORM_LOAD "

    Private Sub frm_ListaDjelatnosti_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.pan1.BackColor = Var_Color_PanelBackground
        Me.pan2.BackColor = Var_Color_PanelBackground
        Me.panSelect.BackColor = Var_Color_PanelBackground
        Me.SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_FormBackground
        SET_GUI_TITLE_MAIN(Me.lblTitle)
        SET_GUI_TITLE_SMALL(Me.lblTitle2)
        SET_GUI_TITLE_SMALL(Me.lblTitle1)
        SET_GUI_LABEL_VALUE(Me.lblPoslovniProstor, False)
        SET_GUI_LABEL_VALUE(Me.lblGrupa, False)
        SET_GUI_LABEL_VALUE(Me.lblUserAssign, False)
        SET_GUI_LABEL_VALUE(Me.lblOznaka_NU, False)
        SET_GUI_LABEL_VALUE(Me.lblResult, True)
        SET_GUI_LABEL_VALUE(Me.lblSkladiste, False)
        SET_GUI_LABEL_LINK(Me.lblCompanyKupac, False)
        SET_GUI_LABEL_LINK(Me.lblCompanyDobavljac, False)


        ' SetControls runs before the first search, so the grouping radio button and the two-row
        ' print option are already set when the data is loaded.
        SetControls()

        ''Load
        Me.btnFind_Click(Nothing, Nothing)

        m_FORM_LOADED = True

        ttInfo.SetToolTip(Me.btnFilter, "Filtriranje liste")

    End Sub

#End Region


#Region " CONTROL FUNCTIONS "

    ''' <summary>
    ''' In select mode, grouping is forced to none and the grouping and print options are disabled.
    ''' Otherwise the stored local setting picks the radio button: 0 for no grouping, 1 for group, 2
    ''' for main group. Any other value leaves the radio buttons as they were designed.
    ''' </summary>
    Sub SetControls()
        Try

            If bIsSelectActive Then
                Me.rbBezGrupiranja.Checked = True
                Me.rbBezGrupiranja.Enabled = False
                Me.rbGrupa.Enabled = False
                Me.rbGrupaMain.Enabled = False
                Me.cb_POS_PRINT_TWO_ROWS.Enabled = False

            Else
                If G_Postavke_LOCAL.SET_IZV_REKAP_ART_RB = 0 Then
                    Me.rbBezGrupiranja.Checked = True
                ElseIf G_Postavke_LOCAL.SET_IZV_REKAP_ART_RB = 1 Then
                    Me.rbGrupa.Checked = True
                ElseIf G_Postavke_LOCAL.SET_IZV_REKAP_ART_RB = 2 Then
                    Me.rbGrupaMain.Checked = True
                End If

                cb_POS_PRINT_TWO_ROWS.Checked = varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region


#Region " FORM CONTROLS "

    Private Sub frm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, and every other key is passed on to ShowPrecaci.
        If e.KeyCode = Keys.Escape Then Me.Close() Else ShowPrecaci(e)
    End Sub

    Private Sub grdUsers_AfterRowActivate(sender As System.Object, e As System.EventArgs) Handles grdItems.AfterRowActivate
        Try
            ' Selects the newly activated row so the highlight follows keyboard and mouse
            ' activation.
            Me.grdItems.ActiveRow.Selected = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_AfterSortChange(sender As System.Object, e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles grdItems.AfterSortChange
        Try
            ' Only the first sorted column of the band is used to decide the sort.
            If Me.grdItems.DisplayLayout.Bands(0).SortedColumns.Count = 0 Then Exit Sub

            Dim col As UltraGridColumn = e.Band.SortedColumns(0)
            Dim sort As String = " ASC"
            If col.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending Then
                sort = " ASC"
            Else
                sort = " DESC"
            End If


            ' A click on the document label column is replaced by a sort on year and then number.
            ' The True argument makes both of these descending, whatever direction was clicked.
            If col.Key = "BL_LABEL" Then
                Me.grdItems.DisplayLayout.Bands(0).SortedColumns.Clear()
                Me.grdItems.DisplayLayout.Bands(0).SortedColumns.Add("BL_GODINA", True)
                Me.grdItems.DisplayLayout.Bands(0).SortedColumns.Add("BL_BROJ", True)

            ElseIf col.Key = "BL_BROJ" Then
            ElseIf col.Key = "BL_GODINA" Then
            Else
                ' Every other column sorts the underlying DataView directly. For example, a
                ' descending click on PRICE_NETTO gives the sort string "PRICE_NETTO DESC".
                Me.m_dvResult.Sort = col.Key & sort
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdOffers_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            ' Only the button in the article name column opens the detail. Buttons in other
            ' columns are ignored.
            If e.Cell.Column.Key = "ART_NAZIV" Then btnDetail_Click(Nothing, Nothing)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdUsers_DoubleClick(sender As System.Object, e As System.EventArgs) Handles grdItems.DoubleClick

        Try
            Dim m_point As Point = Cursor.Position
            ' Converts the screen position of the cursor into grid client coordinates for the hit
            ' test that follows.
            m_point = Me.grdItems.PointToClient(m_point)

            Dim oUI As UIElement = Me.grdItems.DisplayLayout.UIElement.ElementFromPoint(m_point)

            If Not oUI Is Nothing Then
                ' Walks up from the innermost element that was hit. A click on the text inside a
                ' cell first hits a child element whose parent is the CellUIElement, so the walk
                ' still reaches the cell. Headers and empty areas never reach a cell, so the loop
                ' ends at Nothing and no action runs.
                Do While Not oUI Is Nothing
                    If oUI.GetType Is GetType(CellUIElement) Then
                        If bIsSelectActive = True Then Call btnOK_Click(Nothing, Nothing) Else btnDetail_Click(Nothing, Nothing)
                        Return
                    ElseIf oUI.GetType Is GetType(HeaderUIElement) Then
                    Else
                        If oUI.Control.GetType Is GetType(UltraGrid) Then
                        End If
                    End If
                    oUI = oUI.Parent
                Loop
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

#End Region


#Region " FILTER "

    Public Sub SetFilter()
        Try

            ' The summary is reset first so that text from an earlier call does not pile up.
            m_FilterIspis = ""

            ' Each criterion is kept only when its box is checked and an ID is set. Otherwise the
            ' ID, the name and the label are cleared, so unchecking a box throws away the value
            ' chosen earlier. For example, a supplier with ID 12 and an unchecked box becomes ID 0
            ' with an empty name.
            If Me.cbPoslovniProstor.Checked And m_Filter.POSLOVNI_PROSTOR_ID > 0 Then
                SetIspisFilter("Poslovni prostor: " & m_Filter.POSLOVNI_PROSTOR)
            Else
                m_Filter.POSLOVNI_PROSTOR_ID = 0
                m_Filter.POSLOVNI_PROSTOR = ""
                Me.lblPoslovniProstor.Text = ""
            End If

            If Me.cbNaplatniUredjaj.Checked And m_Filter.NAPLATNI_UREDJAJ_ID > 0 Then
                SetIspisFilter("Naplatni uređaj: " & m_Filter.NAPLATNI_UREDJAJ)
            Else
                m_Filter.NAPLATNI_UREDJAJ_ID = 0
                m_Filter.NAPLATNI_UREDJAJ = ""
                Me.lblOznaka_NU.Text = ""
            End If


            ' The article type always goes into the summary, checked or not, and its index is
            ' stored for LoadFilter to restore.
            SetIspisFilter("Tip artikla: " & cmbArticleType.Text)
            m_Filter.INDEX = cmbArticleType.SelectedIndex

            If Me.cbGrupaArtikala.Checked And m_Filter.GROUP_ID > 0 Then
                SetIspisFilter("Grupa: " & Me.lblGrupa.Text)
            Else
                m_Filter.GROUP_ID = 0
                Me.lblGrupa.Text = ""
            End If

            If Me.cbCompanyKupac.Checked And m_Filter.CompanyID > 0 Then
                SetIspisFilter("Partner/Kupac: " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                Me.lblCompanyKupac.Text = ""
            End If


            If Me.cbCompanyDobavljac.Checked And m_Filter.CompanyID_DOBAVLJAC > 0 Then
                SetIspisFilter("Dobavljač: " & m_Filter.CompanyName_DOBAVLJAC)
            Else
                m_Filter.CompanyID_DOBAVLJAC = 0
                m_Filter.CompanyName_DOBAVLJAC = ""
                Me.lblCompanyDobavljac.Text = ""
            End If

            If Me.cbUser.Checked And m_Filter.KorisnikID > 0 Then
                SetIspisFilter("Dokument sastavio: " & m_Filter.Korisnik)
            Else
                m_Filter.KorisnikID = 0
                Me.lblUserAssign.Text = ""
            End If

            If Me.cbSklasiste.Checked And m_Filter.SKLADISTE_ID > 0 Then
                SetIspisFilter("Skladište: " & m_Filter.SKLADISTE)
            Else
                m_Filter.SKLADISTE_ID = 0
                m_Filter.SKLADISTE = ""
                Me.lblSkladiste.Text = ""
            End If

            If Me.cbDate.Checked Then
                m_Filter.DateFrom = Me.dtStart.Value
                m_Filter.DateTo = Me.dtEnd.Value
                SetIspisFilter("Razdoblje od " & DateToString(m_Filter.DateFrom, True) & " do " & DateToString(m_Filter.DateTo, True))
            Else
                ' Without a date range both dates become the default Date value, which is exactly
                ' what LoadFilter tests with Equals(Nothing).
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If


            If Me.cbKomisioniArtikli.Checked Then
                SetIspisFilter(Me.cbKomisioniArtikli.Text)
                ' These flags use 1 for checked and -1 for unchecked, and LoadFilter treats any
                ' value above 0 as checked.
                m_Filter.ARTIKL_IS_KOMISIJA = 1
            Else
                m_Filter.ARTIKL_IS_KOMISIJA = -1
            End If

            If Me.cbArtikalProizvodnja.Checked Then
                SetIspisFilter(Me.cbArtikalProizvodnja.Text)
                m_Filter.ARTIKL_WITH_NORMATIV = 1
            Else
                m_Filter.ARTIKL_WITH_NORMATIV = -1
            End If


            ' The state of the grouping checkbox is stored as 1 or 0 in CHOSED_OPTION.
            If cbGroupArtikli.Checked = True Then
                m_Filter.CHOSED_OPTION = 1
            Else
                m_Filter.CHOSED_OPTION = 0
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            ' A line break is added only when the summary already has text. So "Tip artikla: X"
            ' followed by "Grupa: Y" gives two lines with no leading blank line.
            If m_FilterIspis.Trim <> "" Then m_FilterIspis &= vbNewLine
            m_FilterIspis &= sMessage
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region


#Region " OLD LOGIC - DATA "

    Public Sub New(ByVal oFilter As BASE_FILTER, bSelectMode As Boolean, Optional bMultiSelect As Boolean = False)
        ' Controls must exist before LoadFilter writes into them, so InitializeComponent comes
        ' first.
        Me.InitializeComponent()
        Me.lblTitle.Text = "Rekapitulacija prodaje po artiklima"

        m_Filter = oFilter
        LoadFilter()
        ' Multi-select turns on extended row selection and shows the select-all checkbox. Single
        ' mode hides that checkbox.
        If bMultiSelect = True Then
            Me.grdItems.DisplayLayout.Override.SelectTypeRow = SelectType.Extended
            Me.cbSelectAll.Visible = True
        Else
            Me.grdItems.DisplayLayout.Override.SelectTypeRow = SelectType.Single
            Me.cbSelectAll.Visible = False
        End If

        bIsSelectActive = bSelectMode

        ' Select mode swaps the normal bottom panel for the selection panel, which holds the OK
        ' action that double-click uses.
        If bSelectMode Then
            Me.panSelect.Visible = True
            Me.pan2.Visible = False

        Else
            Me.panSelect.Visible = False
            Me.pan2.Visible = True
        End If

        Me.WindowState = FormWindowState.Maximized

    End Sub


    ''' <summary>
    ''' Mirrors SetFilter in reverse. A criterion panel is shown only when the filter already
    ''' carries a value for it, so new filters open with those panels hidden.
    ''' </summary>
    Public Sub LoadFilter()
        Try
            If m_Filter.POSLOVNI_PROSTOR_ID > 0 Then
                Me.cbPoslovniProstor.Checked = True
                Me.panPoslovniProstor.Visible = True
                Me.lblPoslovniProstor.Text = m_Filter.POSLOVNI_PROSTOR
            Else
                Me.panPoslovniProstor.Visible = False
            End If

            If m_Filter.NAPLATNI_UREDJAJ_ID > 0 Then
                Me.cbNaplatniUredjaj.Checked = True
                Me.panNU.Visible = True
                Me.lblOznaka_NU.Text = m_Filter.NAPLATNI_UREDJAJ
            Else
                Me.cbNaplatniUredjaj.Checked = False
                Me.panNU.Visible = False
            End If


            ' Only DateFrom is checked for a value, and DateTo is copied along with it.
            If m_Filter.DateFrom.Equals(Nothing) = False Then
                Me.cbDate.Checked = True
                Me.panDate.Visible = True
                Me.dtStart.Value = m_Filter.DateFrom
                Me.dtEnd.Value = m_Filter.DateTo
            Else
                Me.cbDate.Checked = False
                Me.panDate.Visible = False
            End If


            If m_Filter.GROUP_ID > 0 Then
                Me.panGroup.Visible = True
                Me.lblGrupa.Text = m_Filter.GROUP
                Me.cbGrupaArtikala.Checked = True
            Else
                Me.panGroup.Visible = False
                Me.cbGrupaArtikala.Checked = False
            End If

            If m_Filter.ARTIKL_IS_KOMISIJA > 0 Then
                Me.cbKomisioniArtikli.Checked = True
            Else
                Me.cbKomisioniArtikli.Checked = False
            End If

            If m_Filter.ARTIKL_WITH_NORMATIV > 0 Then
                Me.cbArtikalProizvodnja.Checked = True
            Else
                Me.cbArtikalProizvodnja.Checked = False
            End If

            ' If the stored index is outside the list, an error is raised. The Catch shows it, and
            ' the supplier section below is then not applied.
            Me.cmbArticleType.SelectedIndex = m_Filter.INDEX

            If m_Filter.CompanyID_DOBAVLJAC > 0 Then
                Me.cbCompanyDobavljac.Checked = True
                Me.panCompanyDobavljac.Visible = True
                Me.lblCompanyDobavljac.Text = m_Filter.CompanyName_DOBAVLJAC
            Else
                Me.cbCompanyDobavljac.Checked = False
                Me.panCompanyDobavljac.Visible = False
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


#End Region


#Region " OLD LOGIC - FORM "

    Private Sub grdAccount_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        ' Enter opens the detail of the active row.
        If e.KeyCode = Keys.Enter Then
            btnDetail_Click(Nothing, Nothing)
        End If
    End Sub


    Private Sub grdAccount_InitializeRow(sender As System.Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        Try
            ' Rows with a negative net price are drawn in red.
            If e.Row.Cells("PRICE_NETTO").Value < 0 Then
                e.Row.Appearance.ForeColor = Color.Red
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

#End Region


#Region "OLD LOGIC"

    Private Sub cbDate_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbDate.CheckedChanged
        ' The date panel is shown or hidden together with its checkbox.
        Me.panDate.Visible = Me.cbDate.Checked
    End Sub

    Private Sub grdItems_InitializeGroupByRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeGroupByRowEventArgs) Handles grdItems.InitializeGroupByRow

        Try
            ' For groups on the article group column, the caption is taken from the group's first
            ' child row. Any error here is ignored and the default caption stays.
            If e.Row.Column.Key = "AG_NAME" Then
                e.Row.Description = "Grupa artikala: " + e.Row.GetChild(Infragistics.Win.UltraWinGrid.ChildRow.First).Cells("AG_NAME").Value
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub grdData_AfterRowFilterChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        ' The item count is rebuilt after every change to the column filters.
        Call SetHeader()
    End Sub

    Sub SetHeader()
        Try

            ' Counts only the data rows that pass the filter and skips group-by rows. For example,
            ' if 120 rows are filtered down to 15, the header reads "Broj stavki u listi: 15".
            Me.grdItems.Text = "Broj stavki u listi: " & Me.grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception
        End Try
    End Sub
#End Region


End Class
