' Shows a filterable recap of retail bills in a grid, either for browsing or, in select mode, for
' picking a bill. The constructor stores the passed filter in m_Filter and LoadFilter copies it
' into the checkboxes and panels. Load then styles the form, picks the bill type in cmbTip and
' runs btnFind_Click once so the grid opens already filled. SetFilter later copies the controls
' back into m_Filter and rebuilds the printable summary in m_FilterIspis. Grid events sort the
' m_dvResult view and send double-clicks to either the OK or the detail handler.
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports System.ComponentModel


Partial Public Class frm_IZV_MP_RekapRac
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set from the constructor's bSelectMode; the grid double-click uses it to choose between
    ''' btnOK_Click and btnDetail_Click.
    ''' </summary>
    Private bIsSelectActive As Boolean = False
    Public CHOSED_BILL_NAME As String = ""
    ''' <summary>
    ''' Stays False until the end of Load, so checking cbCompany from code during LoadFilter does
    ''' not open the company list. If Load throws before its last line, it stays False for the life
    ''' of the form.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False

    ''' <summary>
    ''' Styling and label setup come first. SetControls chooses the bill type before the first
    ''' search runs, and m_FORM_LOADED is set last.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            panSelect.BackColor = Var_Color_PanelBackground
            Me.SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground
            lblTitle.BackColor = Var_Color_TitleBackground
            lblTitle1.BackColor = Var_Color_TitleBackground
            lblTitle2.BackColor = Var_Color_TitleBackground
            lblTitle.ForeColor = Var_Color_FontColor
            lblTitle1.ForeColor = Var_Color_FontColor
            lblTitle2.ForeColor = Var_Color_FontColor

            SET_GUI_LABEL_VALUE(lblOznaka_PP, False)
            SET_GUI_LABEL_VALUE(lblOznaka_NU, False)
            SET_GUI_LABEL_VALUE(lblDocument, True)
            SET_GUI_LABEL_LINK(lblCompany, False)
            SET_GUI_LABEL_VALUE(lblResult, False)

            SET_GUI_LABEL_VALUE(lblGrupa, False)
            SET_GUI_LABEL_VALUE(lblGrupaNO, False)
            SET_GUI_LABEL_VALUE(lblSkladiste, False)

            SetControls()

            ttInfo.SetToolTip(btnExportExcel, "Izvoz liste u excel dokument")

            ' Passing Nothing for sender and e runs the search once, so the grid already holds
            ' results when the form is shown.
            btnFind_Click(Nothing, Nothing)

            Me.WindowState = FormWindowState.Maximized

            ' The export button is visible only when the local EXPORT_MICRONIC setting is True.
            btnIzvoz.Visible = G_Postavke_LOCAL.EXPORT_MICRONIC

            Me.m_FORM_LOADED = True

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Only cmbTip is set here. For example, with six entries in the list, an INDEX of 7 or -1
    ''' selects entry 0.
    ''' </summary>
    Sub SetControls()
        Try
            ' Shows the bill type from the passed filter's INDEX, or the first entry ("all bills")
            ' when that INDEX is not in the list.
            If m_Filter.INDEX >= 0 And m_Filter.INDEX < cmbTip.Items.Count Then
                cmbTip.SelectedIndex = m_Filter.INDEX
            Else
                cmbTip.SelectedIndex = 0
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form, and every other key is handed to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            Call ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' Marks the activated row as selected too, so activation and selection point to the same row.
    ''' </summary>
    Private Sub grdUsers_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.AfterRowActivate
        Try
            Me.grdItems.ActiveRow.Selected = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sorting by a column is passed on to the m_dvResult view, apart from three column keys that
    ''' are handled separately.
    ''' </summary>
    Private Sub grdItems_AfterSortChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles grdItems.AfterSortChange
        Try

            ' With no sorted column, SortedColumns(0) below would fail, so the handler returns
            ' first.
            If grdItems.DisplayLayout.Bands(0).SortedColumns.Count = 0 Then Exit Sub

            Dim oColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn
            oColumn = e.Band.SortedColumns(0)

            ' The leading space lets the direction be appended straight to a column key. For
            ' example, a descending PRICE_NETTO sort sets m_dvResult.Sort to "PRICE_NETTO DESC".
            Dim sortDirection As String = " ASC"
            If oColumn.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending Then
                sortDirection = " ASC"
            Else
                sortDirection = " DESC"
            End If


            ' A sort on BL_LABEL is replaced by a descending grid sort on BL_DATE_DOCUMENT, and
            ' m_dvResult.Sort is left unchanged.
            If oColumn.Key = "BL_LABEL" Then

                Me.grdItems.DisplayLayout.Bands(0).SortedColumns.Clear()
                Me.grdItems.DisplayLayout.Bands(0).SortedColumns.Add("BL_DATE_DOCUMENT", True)

            ElseIf oColumn.Key = "BL_BROJ" Then
            ElseIf oColumn.Key = "BL_GODINA" Then
            Else
                m_dvResult.Sort = oColumn.Key + sortDirection
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Only the button in the BL_LABEL column opens the detail view.
    ''' </summary>
    Private Sub grdOffers_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If e.Cell.Column.Key = "BL_LABEL" Then
                btnDetail_Click(Nothing, Nothing)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.DoubleClick
        Try

            Dim pnt As Point
            ' The cursor is read in screen coordinates and converted to grid client coordinates
            ' before the grid's hit test.
            pnt = Cursor.Position
            pnt = grdItems.PointToClient(pnt)
            Dim elem As Infragistics.Win.UIElement

            elem = Me.grdItems.DisplayLayout.UIElement.ElementFromPoint(pnt)
            If Not elem Is Nothing Then
                ' Walks up from the element under the cursor through its parents. The first cell
                ' element found triggers the action and exits, and a click on a header reaches no
                ' cell, so nothing happens.
                Do While (Not elem Is Nothing)
                    If (elem.GetType() Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement)) Then
                        If Me.bIsSelectActive Then
                            btnOK_Click(Nothing, Nothing)
                        Else
                            btnDetail_Click(Nothing, Nothing)
                        End If
                        Exit Sub
                    ElseIf elem.GetType() Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                        'DO NOTHING
                    ElseIf elem.Control.GetType() Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If
                    elem = elem.Parent
                Loop
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Sub SetFilter()
        Try


            ' Cleared first, so repeated calls rebuild the summary instead of appending to the old
            ' one.
            m_FilterIspis = ""

            ' Only indexes 0 to 5 update INDEX and add a line. Any other index, such as -1 with
            ' nothing selected, leaves both unchanged.
            If cmbTip.SelectedIndex = 0 Then
                Call SetIspisFilter("Svi  maloprodajni računi")
                m_Filter.INDEX = cmbTip.SelectedIndex
            ElseIf cmbTip.SelectedIndex = 1 Then
                Call SetIspisFilter("R1 računi")
                m_Filter.INDEX = cmbTip.SelectedIndex
            ElseIf cmbTip.SelectedIndex = 2 Then
                Call SetIspisFilter("Maloprodajni računi bez R1 računa")
                m_Filter.INDEX = cmbTip.SelectedIndex
            ElseIf cmbTip.SelectedIndex = 3 Then
                Call SetIspisFilter("Fiskalizirani računi")
                m_Filter.INDEX = cmbTip.SelectedIndex
            ElseIf cmbTip.SelectedIndex = 4 Then
                Call SetIspisFilter("Nefiskalizirani računi")
                m_Filter.INDEX = cmbTip.SelectedIndex
            ElseIf cmbTip.SelectedIndex = 5 Then
                Call SetIspisFilter("Računi s popustom")
                m_Filter.INDEX = cmbTip.SelectedIndex

            End If

            ' Each optional criterion is kept only when its checkbox is checked and its ID is
            ' above zero. Otherwise the ID, the name and the label are cleared. For example, a
            ' checked cbCompany with CompanyID 0 is reset and adds no line.
            If cbPoslovniProstor.Checked And m_Filter.POSLOVNI_PROSTOR_ID > 0 Then
                SetIspisFilter("Poslovni prostor: " + m_Filter.POSLOVNI_PROSTOR)
            Else
                m_Filter.POSLOVNI_PROSTOR_ID = 0
                m_Filter.POSLOVNI_PROSTOR = ""
                lblOznaka_PP.Text = ""
            End If

            If cbNaplatniUredjaj.Checked And m_Filter.NAPLATNI_UREDJAJ_ID > 0 Then
                SetIspisFilter("Naplatni uređaj: " + m_Filter.NAPLATNI_UREDJAJ)
            Else
                m_Filter.NAPLATNI_UREDJAJ_ID = 0
                m_Filter.NAPLATNI_UREDJAJ = ""
                lblOznaka_NU.Text = ""
            End If


            If cbSklasiste.Checked And m_Filter.SKLADISTE_ID > 0 Then
                SetIspisFilter("Skladište: " + m_Filter.SKLADISTE)
            Else
                m_Filter.SKLADISTE_ID = 0
                m_Filter.SKLADISTE = ""
                lblSkladiste.Text = ""
            End If

            If cbDokument.Checked And m_Filter.DOKUMENT_ID > 0 Then
                SetIspisFilter("Dokument: " + m_Filter.DOKUMENT)
            Else
                m_Filter.DOKUMENT_ID = 0
                m_Filter.DOKUMENT = ""
                lblDocument.Text = ""
            End If



            If cbCompany.Checked And m_Filter.CompanyID > 0 Then
                SetIspisFilter("Firma: " + m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If

            ' The group lines take their text from the labels, because the filter has no group
            ' name field to clear.
            If cbGrupaArtikala.Checked And m_Filter.GROUP_ID > 0 Then
                SetIspisFilter("Račun sadrži artikal iz grupe artikala: " + lblGrupa.Text)
            Else
                m_Filter.GROUP_ID = 0
                lblGrupa.Text = ""
            End If

            If cbGrupaArtikalaNO.Checked And m_Filter.GROUP_ID_NO > 0 Then
                SetIspisFilter("Račun NE sadrži artikal iz grupe artikala: " + lblGrupaNO.Text)
            Else
                m_Filter.GROUP_ID_NO = 0
                lblGrupaNO.Text = ""
            End If

            ' An unchecked date box sets both bounds to Nothing, so no range is kept.
            If cbDate.Checked Then
                m_Filter.DateFrom = DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(dtEnd.Value)
                SetIspisFilter("Računi od " + DateToString(m_Filter.DateFrom, False) + " do " + DateToString(m_Filter.DateTo, False))
            Else
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If

            ' The currency line is always added last, so the summary is never empty even when no
            ' criterion is set.
            SetIspisFilter("Valuta: " + DRATATO.mod_Global.G_Postavke_DB.BASE_VALUTA_ISO)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a CRLF before the new message only when the current text is not blank after trimming.
    ''' For example, "R1 računi" followed by "Skladište: X" gives the two on separate lines, while
    ''' whitespace-only text gets no separator.
    ''' </summary>
    Sub SetIspisFilter(ByVal sMessage As String)
        Try

            If (m_FilterIspis.Trim() <> "") Then
                m_FilterIspis &= vbCrLf
            End If

            m_FilterIspis &= sMessage
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' InitializeComponent must run before any control is touched, and m_Filter must be set before
    ''' LoadFilter, which reads it.
    ''' </summary>
    Public Sub New(ByVal oFilter As DRATATO.BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New()

        ' This call is required by Windows Form Designer.
        InitializeComponent()

        lblTitle.Text = "Rekapitulacija računa"
        m_Filter = oFilter
        Call LoadFilter()

        Me.bIsSelectActive = bSelectMode
        ' Select mode shows panSelect in place of pan2.
        If bSelectMode Then
            panSelect.Visible = True
            pan2.Visible = False
        Else
            panSelect.Visible = False
            pan2.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Only the company, date, business premises and payment device criteria are copied into
    ''' controls here, along with the document handler call.
    ''' </summary>
    Sub LoadFilter()
        Try

            cbDokument_CheckedChanged(Nothing, Nothing)


            If m_Filter.CompanyID > 0 Then
                ' Setting Checked raises cbCompany_CheckedChanged. While the form is not yet
                ' loaded, this only shows the panel.
                cbCompany.Checked = True
                panCompany.Visible = True
                lblCompany.Text = m_Filter.CompanyName
            Else
                cbCompany.Checked = False
                panCompany.Visible = False
            End If

            If Not m_Filter.DateFrom.Equals(Nothing) Then
                cbDate.Checked = True
                panDate.Visible = True
                dtStart.Value = m_Filter.DateFrom
                dtEnd.Value = m_Filter.DateTo
            Else
                cbDate.Checked = False
                panDate.Visible = False
            End If

            If m_Filter.POSLOVNI_PROSTOR_ID > 0 Then
                cbPoslovniProstor.Checked = True
                panPoslovniProstor.Visible = True
                lblOznaka_PP.Text = m_Filter.POSLOVNI_PROSTOR
            Else
                cbPoslovniProstor.Checked = False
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

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdAccount_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter opens the detail view, the same as clicking the BL_LABEL button.
        If e.KeyCode = Keys.Return Then btnDetail_Click(Nothing, Nothing)
    End Sub

    Private Sub grdAccount_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        Try
            ' Rows with a negative PRICE_NETTO are drawn in red.
            If e.Row.Cells("PRICE_NETTO").Value < 0 Then
                e.Row.Appearance.ForeColor = Color.Red
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    Private Sub cbCompany_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCompany.CheckedChanged
        panCompany.Visible = cbCompany.Checked

        ' Once the form is loaded, checking the box opens the company list at once.
        If cbCompany.Checked And m_FORM_LOADED Then
            btnListComp_Click(Nothing, Nothing)
        End If

    End Sub

    Private Sub cbDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDate.CheckedChanged
        ' The date pickers are shown only while the date box is checked.
        panDate.Visible = cbDate.Checked
    End Sub
End Class
