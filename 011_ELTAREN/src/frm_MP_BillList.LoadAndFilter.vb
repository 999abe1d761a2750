' Lists retail bills in a grid and keeps the search criteria in the shared filter object m_Filter.
' The constructor checks the user's rights and stores the passed filter. SetControls and
' LoadFilter then copy the filter into the checkboxes, panels and labels, and the user's
' restrictions lock some criteria on top of that. Load styles the form, fills the grid through
' btnFind_Click and finally sets m_FORM_LOADED, which the checkbox handlers read before opening
' pickers. SetFilter works the other way, writing the checked criteria back into m_Filter and
' building the printable filter text in m_FilterIspis.
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Functions
Imports System.Drawing.Printing
Imports DRATATO

Partial Public Class frm_MP_BillList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load copies the fiscal configuration's two-line POS report setting into this checkbox.
    ''' </summary>
    Private WithEvents cb_POS_PRINT_TWO_ROWS As CheckBox

    ''' <summary>
    ''' The order matters here: styling and tooltips come first, then the grid is filled with the
    ''' filter prepared by the constructor, then the window is sized.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadStaticStrings()

            'label settings
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            panSelect.BackColor = Var_Color_PanelBackground
            SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground

            SET_GUI_TITLE_MAIN(lblTitle)
            SET_GUI_TITLE_SMALL(lblTitle2)
            SET_GUI_TITLE_SMALL(lblTitle1)
            SET_GUI_LABEL_LINK(lblCompany, False)
            SET_GUI_LABEL_LINK(lblContact, False)
            SET_GUI_LABEL_LINK(lblUserAssign, False)
            SET_GUI_LABEL_VALUE(lblNacinPlacanja, False)
            SET_GUI_LABEL_VALUE(lblOznaka_NU, False)
            SET_GUI_LABEL_VALUE(lblOznaka_PP, False)
            SET_GUI_LABEL_VALUE(lblResult, False)

            ' The fiscal check button is visible only when the local settings are in test mode.
            btnFiskalCheck.Visible = G_Postavke_LOCAL.TEST_MODE


            'tooltip settings
            ttInfo.SetToolTip(btnExportExcel, "Izvoz liste u excel dokument")
            'potrebno za ispis na POS printer
            cb_POS_PRINT_TWO_ROWS.Checked = varConfig_FISKALIZACIJA.MP_POS_PRINT_TWO_LINES_IZVJESTAJ

            ' The search handler is called directly with Nothing for sender and e to fill the grid
            ' on first show.
            btnFind_Click(Nothing, Nothing)

            ' A standalone window is maximized, while an MDI child keeps its designer size.
            If Me.MdiParent Is Nothing Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        ' This is set after the Try block, so it becomes True even if loading failed partway.
        ' Before this point, setting checkboxes from code does not open the company picker.
        m_FORM_LOADED = True
    End Sub
    Public Sub LoadStaticStrings()
        Try
            ttInfo.SetToolTip(btnAdd, "Kreiranje računa (F5 ili Insert)")
            ttInfo.SetToolTip(btnDetail, "Detalji računa")
            ttInfo.SetToolTip(btnDelete, "Brisanje računa")
            ttInfo.SetToolTip(btnClose, "Zatvaranje računa (Esc)")
            ttInfo.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")
            ttInfo.SetToolTip(btnExportExcel, "Izvoz liste u excel dokument")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the default date range to the last seven days ending now. For example, at 10:00 the
    ''' start is 10:00 seven days earlier. LoadFilter runs after this and overwrites both dates when
    ''' the filter carries a DateFrom.
    ''' </summary>
    Public Sub SetControls()
        Try
            dtEnd.Value = Now()
            dtStart.Value = Now.AddDays(-7)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#Region "KEY EVENTS"
    ''' <summary>
    ''' Esc closes the form and F5 or Insert starts a new bill. Any other key is passed to
    ''' ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender As System.Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf (e.KeyCode = Keys.F5) Or (e.KeyCode = Keys.Insert) Then
            btnAdd_Click(Nothing, Nothing)
        Else
            Call ShowPrecaci(e)
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Set from the constructor's bSelectMode. A cell double-click calls btnOK_Click when it is
    ''' True and btnDetail_Click when it is False.
    ''' </summary>
    Private bIsSelectActive As Boolean = False
    Public CHOSED_BILL_NAME As String = ""

    ''' <summary>
    ''' Activating a row also selects it, so the active row and the selection stay the same.
    ''' </summary>
    Private Sub grdUsers_AfterRowActivate(sender As Object, e As EventArgs) Handles grdItems.AfterRowActivate
        Try
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The BL_DESC_NO_PRINT button edits the bill note, and the BL_LABEL button opens the bill
    ''' details.
    ''' </summary>
    Private Sub grdOffers_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If e.Cell.Column.Key = "BL_DESC_NO_PRINT" Then
                ' The bill ID is read before the dialog because the reload after saving rebuilds
                ' the grid rows.
                Dim id As Integer = GetValue(grdItems.ActiveRow, "BL_ID")
                Dim bilj As String = GetValue(grdItems.ActiveRow, "BL_DESC_NO_PRINT")

                Dim frm As New frm_HELP_EditTxt_ORIG(bilj, False, "Unesite bilješku za račun", 50, False, True, False)
                ' The note is saved only on OK. The grid is then reloaded and the same bill is
                ' reselected by BL_ID, because the reload drops the active row. The editor is
                ' disposed on both OK and cancel.
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    bilj = frm.CHOSED_VALUE
                    Dim dbF As New DAL_DB_FINANCE(G_ConString)
                    Call dbF.FIN_BILLS_UpdateBiljeska(id, bilj)
                    btnFind_Click(Nothing, Nothing)
                    GridRowSelect(grdItems, id, "BL_ID")
                End If
                frm.Dispose()
            ElseIf e.Cell.Column.Key = "BL_LABEL" Then
                btnDetail_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicks are acted on only inside a cell. The mouse position is converted to grid
    ''' coordinates and the UI element under it is found. The loop then walks up through its parents
    ''' until it meets a cell element or runs out of parents.
    ''' </summary>
    Private Sub grdUsers_DoubleClick(sender As Object, e As System.EventArgs) Handles grdItems.DoubleClick
        Try
            Dim pt As System.Drawing.Point = Control.MousePosition
            pt = grdItems.PointToClient(pt)

            Dim element As Infragistics.Win.UIElement = DirectCast(grdItems.DisplayLayout.UIElement, Infragistics.Win.UIElement).ElementFromPoint(pt)
            If Not element Is Nothing Then
                Do Until element Is Nothing
                    ' A hit on a header or on empty grid space matches no action, so the loop
                    ' climbs on until the parent is Nothing.
                    If element.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        If bIsSelectActive = True Then
                            btnOK_Click(Nothing, Nothing) 'izbor u formu za dodavanje
                        Else
                            btnDetail_Click(Nothing, Nothing) 'osvjezavanje klikom na red u gridu
                        End If
                        Exit Do
                    ElseIf element.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                        'sort
                    ElseIf element.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                        'user clicked in white space
                    End If

                    element = element.Parent
                Loop

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Each criterion is kept only when its checkbox is checked and it has a value. An ID above
    ''' zero counts as a value, and so does a contact ID that is not Nothing. A criterion that fails
    ''' this has its ID cleared and its label blanked, so an earlier choice does not linger. Each
    ''' kept criterion adds one line of print text. For example, a checked company with ID 12 plus a
    ''' checked date range gives three lines: firm, date range and currency.
    ''' </summary>
    Public Sub SetFilter()
        Try
            ' Reset first so SetIspisFilter starts the text without a leading line break.
            m_FilterIspis = ""
            If cbPoslovniProstor.Checked = True And m_Filter.POSLOVNI_PROSTOR_ID > 0 Then
                Call SetIspisFilter("Poslovni prostor: " & m_Filter.POSLOVNI_PROSTOR)
            Else
                m_Filter.POSLOVNI_PROSTOR_ID = Nothing
                m_Filter.POSLOVNI_PROSTOR = ""
                lblOznaka_PP.Text = ""
            End If
            If cbNU.Checked = True And m_Filter.NAPLATNI_UREDJAJ_ID > 0 Then
                Call SetIspisFilter("Naplatni uređaj: " & m_Filter.NAPLATNI_UREDJAJ)
            Else
                m_Filter.NAPLATNI_UREDJAJ_ID = Nothing
                m_Filter.NAPLATNI_UREDJAJ = ""
                lblOznaka_NU.Text = ""
            End If

            If cbCompany.Checked = True And m_Filter.CompanyID > 0 Then
                Call SetIspisFilter("Firma: " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = Nothing
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If

            If cbContact.Checked = True And m_Filter.ContactID <> Nothing Then
                Call SetIspisFilter("Kontakt: " & m_Filter.ContactName)
            Else
                m_Filter.ContactID = Nothing
                m_Filter.ContactName = ""
                lblContact.Text = ""
            End If

            ' The date criterion has no ID check, so a checked box always takes both values
            ' straight from the pickers.
            If cbDate.Checked = True Then
                m_Filter.DateFrom = dtStart.Value
                m_Filter.DateTo = dtEnd.Value
                Call SetIspisFilter("Računi od " & DateToString(m_Filter.DateFrom, True) & " do " & DateToString(m_Filter.DateTo, True))
            Else
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If

            If cbUser.Checked = True And m_Filter.KorisnikID > 0 Then
                Call SetIspisFilter("Dokument sastavio: " & m_Filter.Korisnik)
            Else
                m_Filter.KorisnikID = Nothing
                lblUserAssign.Text = ""
            End If

            If cbNacinPlacanja.Checked = True And m_Filter.PAYMENT_TYPE_ID > 0 Then
                Call SetIspisFilter("Način plaćanja: " & m_Filter.PAYMENT_TYPE)
            Else
                m_Filter.PAYMENT_TYPE_ID = Nothing
                lblNacinPlacanja.Text = ""
            End If

            ' Both bill-type flags are always written as True or False, never left as they were.
            If cbR1.Checked = True Then
                m_Filter.RACUNI_R1 = True
                Call SetIspisFilter("R1 računi")
            Else
                m_Filter.RACUNI_R1 = False
            End If
            If cbNaknadnoDostavljeni.Checked = True Then
                m_Filter.RACUNI_NAKNADNO_DOSTAVLJENI = True
                Call SetIspisFilter("Naknadno dostavljeni računi")
            Else
                m_Filter.RACUNI_NAKNADNO_DOSTAVLJENI = False
            End If
            ' The currency line is appended last in every case.
            Call SetIspisFilter("Valuta: " & G_Postavke_DB.BASE_VALUTA_ISO)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Appends sMessage to m_FilterIspis and puts a CRLF before it only when the text already has
    ''' non-blank content.
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then m_FilterIspis += vbCrLf
            m_FilterIspis += sMessage
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' If the user may view neither all bills nor the current day's bills, and is not an admin, a
    ''' message is shown and the form disposes itself during construction. m_Filter is assigned
    ''' before SetControls and LoadFilter because LoadFilter reads it. The rights checks run after
    ''' LoadFilter, so they override what the passed filter asked for.
    ''' </summary>
    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Try
            If G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS = False And G_Korisnik_Logged.USR_CAN_VIEW_CURRENT_DAY_BILLS = False And G_Korisnik_Logged.IsAdmin = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Dispose()
                Exit Sub
            End If


            lblTitle.Text = "Lista maloprodajnih računa"

            m_Filter = oFilter

            Call SetControls()

            Call LoadFilter()

            ' In select mode panSelect replaces pan2 and double-clicks pick a bill instead of
            ' opening it.
            bIsSelectActive = bSelectMode
            If bSelectMode = True Then
                panSelect.Visible = True
                pan2.Visible = False
            Else
                panSelect.Visible = False
                pan2.Visible = True
            End If

            ' A user who may not view all bills is limited to today. The date filter is forced on,
            ' and AutoCheck set to False stops a click from unticking it. The range runs from
            ' today's DateToMinHour to today's DateToMaxHour.
            If G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS = True Then
                cbDate.AutoCheck = True
            Else
                cbDate.AutoCheck = False
                cbDate.Checked = True
                panDate.Visible = True
                dtStart.Value = DateToMinHour(Now())
                dtEnd.Value = DateToMaxHour(Now())
                SET_GUI_FORM_CALENDAR_COMBO_WIN(dtStart, False)
                SET_GUI_FORM_CALENDAR_COMBO_WIN(dtEnd, False)

            End If
            ' Without the right to view all NP/PP bills and without admin rights, the premises and
            ' device filters are forced on. Their list buttons are hidden and their labels widened
            ' to the panel.
            If G_Korisnik_Logged.USR_CAN_VIEW_ALL_NP_PP_BILLS = True Or G_Korisnik_Logged.IsAdmin = True Then
                cbNU.AutoCheck = True
                cbPoslovniProstor.AutoCheck = True
            Else
                cbNU.AutoCheck = False
                cbPoslovniProstor.AutoCheck = False
                cbPoslovniProstor.Checked = True
                cbNU.Checked = True
                panNU.Visible = True
                panPoslovniProstor.Visible = True
                btnListaNU.Visible = False
                btnListaPoslovniProstori.Visible = False

                lblOznaka_PP.Width = panNU.Width - 2
                lblOznaka_NU.Width = panNU.Width - 2

                ' Comparing an ID to Nothing tests for zero. The global premises and device fill
                ' in only when the passed filter had none, so values from the caller are kept.
                If m_Filter.POSLOVNI_PROSTOR_ID = Nothing Then
                    m_Filter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
                    lblOznaka_PP.Text = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
                End If
                If m_Filter.NAPLATNI_UREDJAJ_ID = Nothing Then
                    m_Filter.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
                    lblOznaka_NU.Text = G_NAPLATNI_UREDJAJ_MP.OZNAKA
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies m_Filter into the form. Each criterion with a value checks its box, shows its panel
    ''' and fills its label; a criterion without one is unchecked and hidden. For the date, only
    ''' DateFrom decides, and DateTo is copied as it is. Called from the constructor while
    ''' m_FORM_LOADED is still False, so checking cbCompany does not open the company list.
    ''' </summary>
    Public Sub LoadFilter()
        Try
            If m_Filter.CompanyID > 0 Then
                cbCompany.Checked = True
                panCompany.Visible = True
                lblCompany.Text = m_Filter.CompanyName
            Else
                cbCompany.Checked = False
                panCompany.Visible = False
            End If
            If m_Filter.ContactID <> Nothing Then
                cbContact.Checked = True
                panContact.Visible = True
                lblContact.Text = m_Filter.ContactName
            Else
                cbContact.Checked = False
                panContact.Visible = False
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
                cbNU.Checked = True
                panNU.Visible = True
                lblOznaka_NU.Text = m_Filter.NAPLATNI_UREDJAJ
            Else
                cbNU.Checked = False
                panNU.Visible = False
            End If
            If m_Filter.DateFrom <> Nothing Then
                cbDate.Checked = True
                panDate.Visible = True
                dtStart.Value = m_Filter.DateFrom
                dtEnd.Value = m_Filter.DateTo
            Else
                cbDate.Checked = False
                panDate.Visible = False
            End If
            If m_Filter.KorisnikID > 0 Then
                cbUser.Checked = True
                panUser.Visible = True
                lblUserAssign.Text = m_Filter.Korisnik
            Else
                cbUser.Checked = False
                panUser.Visible = False
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This has no Handles clause, so Enter opens the details only where the handler is attached.
    ''' </summary>
    Private Sub grdAccount_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            btnDetail_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Rows with a negative PRICE_NETTO are shown in red. It also has no Handles clause.
    ''' </summary>
    Private Sub grdAccount_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        Try
            If e.Row.Cells("PRICE_NETTO").Value < 0 Then
                e.Row.Appearance.ForeColor = Color.Red
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Gates the picker in cbCompany_CheckedChanged and becomes True at the end of Load.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False

    ''' <summary>
    ''' The company panel follows the checkbox. The company list opens only when the box is checked
    ''' after loading, so unchecking just hides the panel.
    ''' </summary>
    Private Sub cbCompany_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCompany.CheckedChanged
        panCompany.Visible = cbCompany.Checked
        If cbCompany.Checked = True And m_FORM_LOADED = True Then
            btnListComp_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' The date panel only follows the checkbox and opens no picker. For users locked to today,
    ''' AutoCheck is False, so a click does not change this box.
    ''' </summary>
    Private Sub cbDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDate.CheckedChanged
        panDate.Visible = cbDate.Checked
    End Sub
End Class
