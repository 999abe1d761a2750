' Sets up a filter form for the "Obračun razlika u cijeni - ARTIKLI" report and moves criteria
' between a shared filter object, m_Filter, and the form's checkboxes, panels and labels. The
' constructor stores the passed filter and calls LoadFilter to show its criteria. Later, SetFilter
' writes the checked criteria back into m_Filter, clears every criterion that is unchecked or has
' no ID, and builds m_FilterIspis, a multi-line text describing the active criteria. Grid clicks
' and double-clicks go to the detail, OK or article-detail actions. The m_FORM_LOADED flag stops
' checkbox changes made during construction from opening pickers.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Infragistics.Documents.Excel
Imports System.Math
Imports DRATATO

Partial Public Class frm_IZV_FIN_RUC_ARTICAL
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Styles the panels, form and labels with the shared colours and GUI helpers, then marks the
    ''' form as loaded. The Load event fires after the constructor, so the LoadFilter call in New
    ''' always runs while m_FORM_LOADED is still unset.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        'Prilagodba ekrana
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panSelect.BackColor = Var_Color_PanelBackground
        SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_FormBackground

        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle1)

        SET_GUI_LABEL_VALUE(lblGrupa)
        SET_GUI_LABEL_VALUE(lblCompany)
        SET_GUI_LABEL_VALUE(lblNadGrupaArtikala)
        SET_GUI_LABEL_VALUE(LBLNU)
        SET_GUI_LABEL_VALUE(lblDocument)
        SET_GUI_LABEL_VALUE(lblPoslovniProstor)
        SET_GUI_LABEL_VALUE(lblResult, True)

        SET_GUI_LABEL_LINK(lblCompanyDobavljac)
        SET_GUI_LABEL_VALUE(lblCompanyUvoznik)
        SET_GUI_LABEL_VALUE(lblProfitniCentar)
        SET_GUI_LABEL_VALUE(lblSkladiste)
        SET_GUI_LABEL_VALUE(lblNacinPlacanja)

        ' SetControls only wraps an empty Try block, so this call changes no state.
        SetControls()

        ttInfo.SetToolTip(btnExportExcel, "Izvoz liste u excel dokument")

        ' Set last so that checkbox handlers such as cbCompany_CheckedChanged open their pickers
        ' only for changes the user makes after loading.
        m_FORM_LOADED = True
    End Sub

    Public Sub SetControls()
        Try

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form, and every other key goes to mod_Functions.ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            mod_Functions.ShowPrecaci(e)
        End If

    End Sub



    ''' <summary>
    ''' Captions come from mod_Language, with the Croatian text as the default and the string as the
    ''' key. SetFilter later reuses these captions as the prefixes of the supplier and importer
    ''' lines in the filter description.
    ''' </summary>
    Sub LoadStaticStrings()
        Try

            cbCompanyDobavljac.Text = mod_Language.SetControlStatic("Dobavljač", "ART_DOBAVLJAC")

            cbCompanyUvoznik.Text = mod_Language.SetControlStatic("Uvoznik", "ART_UVOZNIK")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reacts to cell buttons in grdItems. BL_LABEL opens the same detail as the Detail button.
    ''' ART_NAZIV opens article detail for the warehouse currently held in m_Filter.
    ''' </summary>
    Private Sub grdOffers_ClickCellButton(ByVal sender As System.Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If e.Cell.Column.Key = "BL_LABEL" Then
                btnDetail_Click(Nothing, Nothing)
            ElseIf e.Cell.Column.Key = "ART_NAZIV" Then
                ' The article ID is read from the grid's active row, and the warehouse ID may be 0
                ' when no warehouse filter is active.
                Dim iArticalID As Integer = CInt(GetValue(grdItems.ActiveRow, "ART_ID"))
                Dim iSklad_ID As Integer = m_Filter.SKLADISTE_ID

                Call mod_Functions.ShowArticalDetail(iArticalID, iSklad_ID)

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resolves what was double-clicked by hit-testing the cursor position instead of using the
    ''' event arguments, which carry no location.
    ''' </summary>
    Private Sub grdUsers_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        Try
            Dim mPoint As Point = System.Windows.Forms.Cursor.Position
            ' Cursor.Position is in screen coordinates, and ElementFromPoint needs coordinates
            ' relative to the grid.
            mPoint = grdItems.PointToClient(mPoint)


            Dim oUIElement As UIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(mPoint)

            If Not (oUIElement Is Nothing) Then
                ' Walks up from the innermost element under the cursor through its parents. Only a
                ' cell ancestor triggers an action, so double-clicks on headers or empty grid
                ' space fall through and do nothing.
                While Not (oUIElement Is Nothing)
                    If oUIElement.GetType() Is GetType(CellUIElement) Then

                        ' In select mode, a double-click confirms the choice through the OK
                        ' button. Otherwise it opens detail.
                        If bIsSelectActive = True Then
                            btnOK_Click(Nothing, Nothing)
                        Else

                            btnDetail_Click(Nothing, Nothing)
                        End If


                        ' Stops after the first cell found so that the action runs only once.
                        Return
                    ElseIf (oUIElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement)) Then

                    ElseIf (oUIElement.Control().GetType() Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid)) Then

                    End If

                    oUIElement = oUIElement.Parent
                End While
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the form state into m_Filter and rebuilds the description text. Each criterion is
    ''' applied only when its checkbox is checked and an ID above 0 has been chosen. Otherwise its
    ''' ID, name and label are reset. For example, if cbCompany is checked but CompanyID is 0, the
    ''' company criterion is cleared as if it were unchecked.
    ''' </summary>
    Sub SetFilter()
        Try

            ' Cleared first because SetIspisFilter only appends.
            m_FilterIspis = ""

            If cbPoslovniProstor.Checked = True And m_Filter.POSLOVNI_PROSTOR_ID > 0 Then
                SetIspisFilter("Poslovni prostor: " & m_Filter.POSLOVNI_PROSTOR)
            Else
                m_Filter.POSLOVNI_PROSTOR_ID = 0
                m_Filter.POSLOVNI_PROSTOR = ""
                lblPoslovniProstor.Text = ""
            End If

            If cbNU.Checked = True And m_Filter.NAPLATNI_UREDJAJ_ID > 0 Then
                SetIspisFilter("Naplatni uređaj: " & m_Filter.NAPLATNI_UREDJAJ)
            Else
                m_Filter.NAPLATNI_UREDJAJ_ID = 0
                m_Filter.NAPLATNI_UREDJAJ = ""
                LBLNU.Text = ""
            End If

            If cbDokument.Checked = True And m_Filter.DOKUMENT_ID > 0 Then
                SetIspisFilter("Dokument: " & m_Filter.DOKUMENT)
            Else
                m_Filter.DOKUMENT_ID = 0
                m_Filter.DOKUMENT = ""
                lblDocument.Text = ""
            End If

            'SKLADIŠTA
            If (cbSklasiste.Checked = True) And (m_Filter.SKLADISTE_ID > 0) Then
                SetIspisFilter("Skladište: " & m_Filter.SKLADISTE)
            Else
                m_Filter.SKLADISTE_ID = 0
                m_Filter.SKLADISTE = ""
                lblSkladiste.Text = ""
            End If


            If cbCompany.Checked = True And m_Filter.CompanyID > 0 Then
                SetIspisFilter("Kupac: " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If

            If cbCompanyDobavljac.Checked = True And m_Filter.CompanyID_DOBAVLJAC > 0 Then
                SetIspisFilter(cbCompanyDobavljac.Text & ": " & m_Filter.CompanyName_DOBAVLJAC)
            Else
                m_Filter.CompanyID_DOBAVLJAC = 0
                m_Filter.CompanyName_DOBAVLJAC = ""
                lblCompanyDobavljac.Text = ""
            End If

            If cbCompanyUvoznik.Checked = True And m_Filter.CompanyID_Uvoznik > 0 Then
                SetIspisFilter(cbCompanyUvoznik.Text & ": " & m_Filter.CompanyName_Uvoznik)
            Else
                m_Filter.CompanyID_Uvoznik = 0
                m_Filter.CompanyName_Uvoznik = ""
                lblCompanyUvoznik.Text = ""
            End If


            If cbDate.Checked = True Then

                ' The start and end dates pass through DateToMinHour and DateToMaxHour before
                ' being stored in the filter.
                m_Filter.DateFrom = DateToMinHour(dtStart.Value)
                m_Filter.DateTo = DateToMaxHour(dtEnd.Value)

                SetIspisFilter("Računi od " & DateToString(m_Filter.DateFrom) & " do " & DateToString(m_Filter.DateTo))

            Else
                ' With no date filter both dates become Nothing, which the normative-price branch
                ' below relies on.
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If


            'GRUPA ARTIKALA
            If cbGrupaArtikala.Checked = True And m_Filter.GROUP_ID > 0 Then
                ' The group, parent group and profit centre lines take their names from the
                ' labels, because m_Filter holds only their IDs here.
                SetIspisFilter("Grupa artikala: " & lblGrupa.Text)
            Else
                m_Filter.GROUP_ID = 0
                lblGrupa.Text = ""
            End If

            'NAD GRUPA ARTIKALA
            If cbNadGrupaArtikala.Checked = True And m_Filter.GROUP_MAIN_ID > 0 Then
                SetIspisFilter("Nad grupa artikala: " & lblNadGrupaArtikala.Text)
            Else
                m_Filter.GROUP_MAIN_ID = 0
                lblNadGrupaArtikala.Text = ""
            End If

            'PROFITNI CENTAR
            If cbProfitniCentar.Checked = True And m_Filter.MJESTO_TROSKA_ID > 0 Then
                SetIspisFilter("Profitni centar: " & lblProfitniCentar.Text)
            Else
                m_Filter.MJESTO_TROSKA_ID = 0
                lblProfitniCentar.Text = ""
            End If

            'NAČIN PLAĆANJA
            If cbNacinPlacanja.Checked = True And m_Filter.PAYMENT_TYPE_ID > 0 Then
                SetIspisFilter("Način plaćanja: " & m_Filter.PAYMENT_TYPE)
            Else
                m_Filter.PAYMENT_TYPE_ID = 0
                lblNacinPlacanja.Text = ""
            End If


            ' These flags are always written, either True or False, so a previous run cannot leave
            ' them set.
            If (cbgRUPU.Checked = True) Then
                m_Filter.IS_GROUP_BY = True
                SetIspisFilter("Grupiraj netransakcijske račune")
            Else
                m_Filter.IS_GROUP_BY = False
            End If

            If (cbR1.Checked = True) Then
                m_Filter.RACUNI_R1 = True
                SetIspisFilter("R1 računi")
            Else
                m_Filter.RACUNI_R1 = False
            End If

            ' CHOSED_OPTION becomes 1 for the normative purchase price option and 0 otherwise. The
            ' description adds the normative date and, if configured, the repro-material
            ' warehouse.
            If (cbNormativ_nabCjen.Checked = True) Then

                m_Filter.CHOSED_OPTION = 1
                Dim SText As String = cbNormativ_nabCjen.Text

                ' This branch runs after the date block, so DateTo is Nothing exactly when cbDate
                ' is unchecked, and then the current date is shown instead.
                If m_Filter.DateTo = Nothing Then
                    SText = SText & "  -DatumNormativa = " & DateToString(Now)
                Else
                    SText = SText & "  -DatumNormativa = " & DateToString(m_Filter.DateTo)
                End If


                If mod_Global_FIN.G_RM_POSTAVKE.SER_SKLAD_ID_REPRO_MATERIAL > 0 Then
                    SText = SText & "  -Skladište = " & mod_Functions.GetSkladisteName_BySklad_ID(mod_Global_FIN.G_RM_POSTAVKE.SER_SKLAD_ID_REPRO_MATERIAL)
                End If

                SetIspisFilter(SText)
            Else
                m_Filter.CHOSED_OPTION = 0
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Appends one line to m_FilterIspis. A newline goes in only when the existing text is
    ''' non-blank, so "Kupac: A" followed by "R1 računi" gives "Kupac: A", a newline, then "R1
    ''' računi", with no leading blank line.
    ''' </summary>
    Sub SetIspisFilter(sMessage As String)
        Try
            If Not m_FilterIspis.Trim = "" Then m_FilterIspis = m_FilterIspis & vbNewLine
            m_FilterIspis = m_FilterIspis & sMessage
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' bSelectMode chooses between two button panels: panSelect for picking a row and pan2 for
    ''' plain browsing.
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        lblTitle.Text = "Obračun razlika u cijeni - ARTIKLI"

        ' The form works on the caller's filter object, so SetFilter changes reach the caller
        ' through this reference.
        m_Filter = oFilter
        ' Runs before the Load event, so checking cbCompany here shows its panel without opening
        ' the company picker.
        LoadFilter()

        Me.WindowState = FormWindowState.Maximized

        ' Read by the grid double-click handler to pick between OK and Detail.
        bIsSelectActive = bSelectMode

        If bSelectMode = True Then
            panSelect.Visible = True
            pan2.Visible = False
        Else
            panSelect.Visible = False
            pan2.Visible = True
        End If

        LoadStaticStrings()
    End Sub

    ''' <summary>
    ''' Copies m_Filter into the form. Each criterion with an ID above 0 is checked and its panel
    ''' and label shown, and the rest are unchecked and hidden. Only company, importer, date,
    ''' business premises and payment device are restored here.
    ''' </summary>
    Sub LoadFilter()
        Try

            ' Called directly with no sender so that the document controls are put in their state
            ' before the other criteria.
            cbDokument_CheckedChanged(Nothing, Nothing)

            If m_Filter.CompanyID > 0 Then
                cbCompany.Checked = True
                panCompany.Visible = True
                lblCompany.Text = m_Filter.CompanyName
            Else
                cbCompany.Checked = False
                panCompany.Visible = False
            End If

            If m_Filter.CompanyID_Uvoznik > 0 Then
                cbCompanyUvoznik.Checked = True
                panCompanyUvoznik.Visible = True
                lblCompanyUvoznik.Text = m_Filter.CompanyName_Uvoznik
            Else
                cbCompanyUvoznik.Checked = False
                panCompanyUvoznik.Visible = False
            End If

            ' A Date cannot be null, so Nothing here means the default date value, and any other
            ' DateFrom is treated as an active date range whose end is DateTo.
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
                lblPoslovniProstor.Text = m_Filter.POSLOVNI_PROSTOR
            Else
                cbPoslovniProstor.Checked = False
                panPoslovniProstor.Visible = False
            End If

            If m_Filter.NAPLATNI_UREDJAJ_ID > 0 Then
                cbNU.Checked = True
                panNU.Visible = True
                LBLNU.Text = m_Filter.NAPLATNI_UREDJAJ
            Else
                cbNU.Checked = False
                panNU.Visible = False
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter opens the detail view, the same as the Detail button.
    ''' </summary>
    Private Sub grdAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Enter Then
            btnDetail_Click(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Rows with a negative PRICE_NETTO are drawn in red. The cell value is compared late-bound, so
    ''' a non-numeric value raises an exception, which is caught and shown.
    ''' </summary>
    Private Sub grdAccount_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

        Try
            If e.Row.Cells("PRICE_NETTO").Value < 0 Then

                e.Row.Appearance.ForeColor = Color.Red
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the company panel in step with the checkbox. Checking it after loading immediately
    ''' opens the company list, while checks made during construction only show the panel.
    ''' </summary>
    Private Sub cbCompany_CheckedChanged(sender As Object, e As EventArgs) Handles cbCompany.CheckedChanged

        panCompany.Visible = cbCompany.Checked

        If cbCompany.Checked = True And m_FORM_LOADED = True Then
            btnListComp_Click(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Only toggles visibility. The date values are read when SetFilter runs.
    ''' </summary>
    Private Sub cbDate_CheckedChanged(sender As Object, e As EventArgs) Handles cbDate.CheckedChanged
        panDate.Visible = cbDate.Checked
    End Sub


End Class
