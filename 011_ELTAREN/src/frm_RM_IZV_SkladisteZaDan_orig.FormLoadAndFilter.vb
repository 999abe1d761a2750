' Drives a "warehouse on date" item list with a filter and an optional pick mode. The constructor
' stores the incoming filter, copies it into the controls through LoadFilter and picks the button
' panel for select mode or browse mode. SetFilter later reads the checkboxes back into m_Filter
' and builds two outputs together: a SQL condition in m_FilterString and a readable summary in
' m_FilterIspis, appended through SetIspisFilter. Grid events send clicks to the detail, OK and
' normativ handlers, and SetHeader keeps the row count shown in the grid caption.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.mod_MySQL
Imports DRATATO.mySystem

Partial Public Class frm_RM_IZV_SkladisteZaDan_orig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only by the constructor; a cell double-click calls btnOK_Click when this is True and
    ''' btnDetail_Click otherwise.
    ''' </summary>
    Private bIsSelectActive As Boolean = False
    Public CHOSED_NAME As String = ""
    ''' <summary>
    ''' Becomes True only at the end of the Load handler, after all colouring and label setup has
    ''' run.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False
    Private FILTER_ACTIVE As Boolean = False

    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panSelect.BackColor = Var_Color_PanelBackground
        SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground
        SplitContainer1.Panel1.BackColor = Var_Color_PanelBackground


        Me.BackColor = Var_Color_FormBackground
        lblTitle.BackColor = Var_Color_TitleBackground
        lblTitle1.BackColor = Var_Color_TitleBackground
        lblTitle2.BackColor = Var_Color_TitleBackground
        lblTitle.ForeColor = Var_Color_FontColor
        lblTitle1.ForeColor = Var_Color_FontColor
        lblTitle2.ForeColor = Var_Color_FontColor


        Call SET_GUI_LABEL_VALUE(lblSkladiste, False)
        Call SET_GUI_LABEL_VALUE(lblGrupa, False)
        Call SET_GUI_LABEL_VALUE(lblNadGrupa, False)
        Call SET_GUI_LABEL_VALUE(lblCompanyDobavljac, False)
        Call SET_GUI_LABEL_VALUE(lblPoreznaTarifa, False)


        Call SET_GUI_LABEL_VALUE(lblResult, True)

        ttInfo.SetToolTip(btnExportExcel, "Izvoz liste u excel dokument")

        m_FORM_LOADED = True


    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            Call ShowPrecaci(e)
        End If
    End Sub



    ''' <summary>
    ''' Routes by column key: ART_NAZIV opens the detail view, and ART_NORMATIV_ID passes the cell
    ''' value through CInt. CInt fails on an empty or DBNull cell, and that failure lands in the
    ''' Catch and is shown as a message.
    ''' </summary>
    Private Sub grdOffers_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try

            If e.Cell.Column.Key = "ART_NAZIV" Then
                Call btnDetail_Click(Nothing, Nothing)
            ElseIf e.Cell.Column.Key = "ART_NORMATIV_ID" Then
                Call ShowNormativDetail(CInt(e.Cell.Value))
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.DoubleClick
        Try
            ' ElementFromPoint needs grid-client coordinates, so the screen position of the cursor
            ' is converted first.
            Dim p As Point = Cursor.Position
            p = grdItems.PointToClient(p)

            Dim oUIElement As Infragistics.Win.UIElement
            oUIElement = grdItems.DisplayLayout.UIElement.ElementFromPoint(p)


            If Not oUIElement Is Nothing Then
                ' Climbs from the innermost element through its parents until a cell element turns
                ' up. Header and grid-body elements just keep climbing, so a double-click outside
                ' a cell ends when Parent is Nothing and nothing happens.
                While Not oUIElement Is Nothing

                    If oUIElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        If bIsSelectActive Then
                            Call btnOK_Click(Nothing, Nothing)
                        Else
                            Call btnDetail_Click(Nothing, Nothing)
                        End If
                        Exit While

                    ElseIf oUIElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then

                    ElseIf oUIElement.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then

                    End If
                    oUIElement = oUIElement.Parent
                End While
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Rebuilds both filter outputs from scratch on each call, starting from a condition that
    ''' leaves out services. Each optional criterion is added only when its checkbox is checked and
    ''' its id is above 0. Otherwise the id is set to 0 and its label is cleared, so a stale choice
    ''' cannot come back on the next call.
    ''' </summary>
    Sub SetFilter()
        Try
            m_FilterIspis = ""
            m_FilterString = " NOT ART_IS_USLUGA =1 "

            ' The warehouse goes only into the readable summary; no SQL clause is added for it
            ' here.
            If m_Filter.SKLADISTE_ID > 0 Then
                SetIspisFilter("Skladište: " & m_Filter.SKLADISTE)
            Else
                m_Filter.SKLADISTE_ID = 0
                m_Filter.SKLADISTE = ""
                lblSkladiste.Text = ""
            End If


            If cbGroup.Checked And m_Filter.GROUP_ID > 0 Then
                Call SetIspisFilter("Grupa artikala: " & lblGrupa.Text)
                m_FilterString = m_FilterString & " AND ART_AG_ID=" & m_Filter.GROUP_ID.ToString
            Else
                m_Filter.GROUP_ID = 0
                lblGrupa.Text = ""
            End If

            If cbGroupMain.Checked And m_Filter.GROUP_MAIN_ID > 0 Then
                Call SetIspisFilter("Nad grupa artikala: " & lblNadGrupa.Text)
                m_FilterString = m_FilterString & " and AG_AGM_ID=" & m_Filter.GROUP_MAIN_ID.ToString
            Else
                m_Filter.GROUP_MAIN_ID = 0
                lblNadGrupa.Text = ""
            End If


            If cbCompanyDobavljac.Checked And m_Filter.CompanyID_DOBAVLJAC > 0 Then
                Call SetIspisFilter(cbCompanyDobavljac.Text & ": " & lblCompanyDobavljac.Text)
                m_FilterString = m_FilterString & " and ART_DOBAVLJAC_ID=" & m_Filter.CompanyID_DOBAVLJAC.ToString
            Else
                m_Filter.CompanyID_DOBAVLJAC = 0
                lblCompanyDobavljac.Text = ""
            End If

            If cbPoreznaTarifa.Checked And m_Filter.TAX_ID > 0 Then
                Call SetIspisFilter(cbPoreznaTarifa.Text & ": " & lblPoreznaTarifa.Text)
                m_FilterString = m_FilterString & " and ART_TAXES_ID=" & m_Filter.TAX_ID.ToString
            Else
                m_Filter.TAX_ID = 0
                lblPoreznaTarifa.Text = ""
            End If


            ' Maps the two commission checkboxes to ARTIKL_IS_KOMISIJA. Both checked gives 100 and
            ' no SQL clause, so both kinds stay in. Only the first gives 1, only the second gives
            ' 0, and neither gives -1.
            If cbKomisioniArtikli.Checked And cbSkipKomisija.Checked Then
                Call SetIspisFilter(cbKomisioniArtikli.Text)
                Call SetIspisFilter(cbSkipKomisija.Text)
                m_Filter.ARTIKL_IS_KOMISIJA = 100

            ElseIf cbKomisioniArtikli.Checked Then
                Call SetIspisFilter(cbKomisioniArtikli.Text)
                m_Filter.ARTIKL_IS_KOMISIJA = 1
                m_FilterString = m_FilterString & " AND ART_IS_KOMISIJA=1"

            ElseIf cbSkipKomisija.Checked Then
                Call SetIspisFilter(cbSkipKomisija.Text)
                m_Filter.ARTIKL_IS_KOMISIJA = 0
                m_FilterString = m_FilterString & " AND not ART_IS_KOMISIJA=1"

            Else
                m_Filter.ARTIKL_IS_KOMISIJA = -1
            End If


            ' When checked, only items with a normativ remain, but ARTIKL_WITH_NORMATIV is left as
            ' it was; it is set to -1 only when unchecked.
            If cbArtikalProizvodnja.Checked Then
                Call SetIspisFilter(cbArtikalProizvodnja.Text)
                m_FilterString = m_FilterString & " AND not ART_NORMATIV_ID is null"
            Else
                m_Filter.ARTIKL_WITH_NORMATIV = -1
            End If


            ' The single date picker fills DateFrom and is labelled as an upper bound ("do"). When
            ' it is empty, both DateFrom and DateTo are cleared.
            If Not dtDateDocument.Value.Equals(DBNull.Value) Then
                m_Filter.DateFrom = dtDateDocument.Value
                Call SetIspisFilter("Dokumenti do: " & DateToString(m_Filter.DateFrom, True))
            Else
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A newline is added only when the summary already has non-blank text. Example: "Skladište: A"
    ''' followed by "Grupa artikala: B" gives "Skladište: A", a newline, then "Grupa artikala: B",
    ''' with no leading newline.
    ''' </summary>
    Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then
                m_FilterIspis = m_FilterIspis & vbNewLine
            End If

            m_FilterIspis = m_FilterIspis & sMessage


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' InitializeComponent has to run first because LoadFilter and the panel switches below use the
    ''' controls. m_Filter has to be assigned before LoadFilter, which reads from it.
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        InitializeComponent()

        Me.lblTitle.Text = "Skladište na dan"

        Me.m_Filter = oFilter

        Call LoadFilter()


        bIsSelectActive = bSelectMode
        If bSelectMode Then
            panSelect.Visible = True
            pan2.Visible = False
        Else
            panSelect.Visible = False
            pan2.Visible = True
        End If

        Me.WindowState = FormWindowState.Maximized

    End Sub


    ''' <summary>
    ''' panSkladiste is made visible in both branches; the label gets the warehouse name only when
    ''' an id is set. If DateFrom equals Nothing, the picker defaults to the current date and time.
    ''' </summary>
    Sub LoadFilter()
        Try
            If m_Filter.SKLADISTE_ID > 0 Then
                panSkladiste.Visible = True
                lblSkladiste.Text = m_Filter.SKLADISTE
            Else
                panSkladiste.Visible = True
            End If

            If Not m_Filter.DateFrom.Equals(Nothing) Then
                dtDateDocument.Value = m_Filter.DateFrom
            Else
                dtDateDocument.Value = Now
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter opens the detail view for the current row.
    ''' </summary>
    Private Sub grdAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            btnDetail_Click(Nothing, Nothing)
        End If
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

    ''' <summary>
    ''' The row count changes when the grid filter changes, so the caption is refreshed.
    ''' </summary>
    Private Sub grdData_AfterRowFilterChanged(sender As Object, e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        SetHeader()
    End Sub

    Sub SetHeader()
        Try

            ' Counts only rows that pass the filter and are not group-by rows. Any exception here
            ' is ignored without a message.
            grdItems.Text = "Broj stavki u listi: " & (grdItems.Rows.GetFilteredInNonGroupByRows.Length).ToString()

        Catch ex As Exception

        End Try
    End Sub

End Class
