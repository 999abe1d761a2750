' Shows a grid of bills with a set of optional search criteria, all driven by the BASE_FILTER
' object handed to the constructor. The constructor checks the user's rights, stores the filter
' and calls LoadFilter to copy its values into the checkboxes, panels and labels. It then forces
' date and premises/device criteria on users without the matching rights. SetFilter reads the
' checkboxes back into m_Filter, clears every unchecked criterion and builds a readable summary in
' m_FilterIspis through SetIspisFilter. Grid events edit a bill note, open its detail, run a check
' through the fiscalisation wait form, or confirm the selection when the form is in select mode.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Language
Imports DRATATO.mod_Functions
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_FIN_BillList_Administration
    Inherits System.Windows.Forms.Form

#Region "GLOBAL VARIABLES"

    ''' <summary>
    ''' Criteria shared by the whole form: assigned from the constructor argument, read by
    ''' LoadFilter to set up the controls, and written by SetFilter before a search.
    ''' </summary>
    Private m_Filter As BASE_FILTER
    ''' <summary>
    ''' Multi-line summary of the active criteria; SetFilter resets it to empty and then adds one
    ''' line per criterion through SetIspisFilter.
    ''' </summary>
    Private m_FilterIspis As String
    ''' <summary>
    ''' Copied from the constructor's bSelectMode; decides whether a double-click on a cell confirms
    ''' the choice or opens the bill detail.
    ''' </summary>
    Private bIsSelectActive As Boolean = False

    'KEY for user form selection 
    Public CHOSED_BILL_NAME As String = ""

    ''' <summary>
    ''' While False, checking cbCompany or cbClanskaIskaznica only shows its panel and does not open
    ''' the picker, so setting Checked in LoadFilter opens no dialogs.
    ''' </summary>
    Private m_FORM_LOADED As Boolean = False

#End Region

#Region "Form Control"


    ''' <summary>
    ''' Acts on three cell-button columns, chosen by column key, and ignores clicks in any other
    ''' column.
    ''' </summary>
    Private Sub grdOffers_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            If e.Cell.Column.Key = "BL_DESC_NO_PRINT" Then
                ' Id and current note come from the active row, so this relies on the clicked row
                ' being the active one.
                Dim ID_ As Integer = GetValue(Me.grdItems.ActiveRow, "BL_ID")
                Dim DESC_ As String = GetValue(Me.grdItems.ActiveRow, "BL_DESC_NO_PRINT")
                Dim oForm As New frm_HELP_EditTxt_ORIG(DESC_, False, "Unesite bilješku za račun", 50, False, True, False)
                If oForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    DESC_ = oForm.CHOSED_VALUE
                    Dim _dal As New DAL_DB_FINANCE(G_ConString)
                    _dal.FIN_BILLS_UpdateBiljeska(ID_, DESC_)
                    ' Saving is followed by a full reload, and the row is then found again by
                    ' BL_ID so the edited bill stays selected after the grid is refilled.
                    btnFind_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, ID_, "BL_ID")
                End If
                ' A form shown with ShowDialog is only hidden when it closes, so it is disposed
                ' here on both OK and cancel.
                oForm.Dispose()
                Exit Sub
            End If

            If e.Cell.Column.Key = "BL_LABEL" Then
                btnDetail_Click(Nothing, Nothing)
                Exit Sub
            End If

            If e.Cell.Column.Key = "PROVJERA_POREZNA" Then
                Dim ID_ As Integer = GetValue(Me.grdItems.ActiveRow, "BL_ID")
                Dim obj As New FIN_Bill(ID_)

                ' The wait form runs the RACUN_PROVJERA request for the bill and returns the
                ' result object, which replaces obj for the checks below.
                Dim oForm As New frm_PUBLIC_fiskalizacija_please_wait(varConfig_FISKALIZACIJA.v_HostName, G_CERTIFIKAT, WebService_Info.RACUN_PROVJERA, obj)
                oForm.ShowDialog()
                obj = oForm.var_ResultObject
                Dim sErr_ As String = oForm.Var_ErrorDescription
                oForm.Dispose()
                ' A non-empty error description means the call itself failed; only when it is
                ' empty is the returned Fisk_greska text inspected.
                If sErr_ <> "" Then
                    MessageBox.Show(frm_PoslProsItem_MsgBox_SYS_ERROR & " - " & sErr_, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else
                    ' Any returned text containing "v100" is shown as an information message;
                    ' every other text is shown as an error.
                    If obj.Fisk_greska.IndexOf("v100") > -1 Then
                        MessageBox.Show("Račun OK   " & obj.Fisk_greska, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show(frm_PoslProsItem_MsgBox_SYS_ERROR & " - " & obj.Fisk_greska, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Converts the screen cursor position to grid coordinates and hit-tests it. It then walks up
    ''' the element's parents until it reaches a cell, so a double-click on a header or on empty
    ''' grid space does nothing.
    ''' </summary>
    Private Sub grdUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.DoubleClick
        Try

            Dim ELM As Infragistics.Win.UIElement
            Dim P As System.Drawing.Point = System.Windows.Forms.Cursor.Position 'GET MOUSE CURSOR
            P = grdItems.PointToClient(P)

            ELM = grdItems.DisplayLayout.UIElement.ElementFromPoint(P)
            If ELM IsNot Nothing Then
                Do While Not ELM Is Nothing
                    'SHOW DETAIL WHEN CLICK IS ON CELL
                    If ELM.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        ' In select mode a double-click acts like the OK button; otherwise it
                        ' opens the bill detail.
                        If bIsSelectActive = True Then btnOK_Click(Nothing, Nothing) Else btnDetail_Click(Nothing, Nothing)
                        Exit Do
                    ElseIf ELM.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf ELM.Control.GetType Is GetType(Infragistics.Win.UltraWinGrid.UltraGrid) Then
                    End If
                    ELM = ELM.Parent
                Loop
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the checkbox states into m_Filter before a search. A criterion stays only when its box
    ''' is checked and, for most criteria, its id is above 0. For example, with cbCompany checked
    ''' but CompanyID 0, the company fields and label are cleared and no summary line is added.
    ''' </summary>
    Public Sub SetFilter()
        Try
            'Pokreni Find ako je promijenjena riječ
            'IF FIND_STRING TEXT CHANGE SEARCH THEN
            m_FilterIspis = ""
            ' Only the trimmed text is stored, so input made up only of spaces gives an empty
            ' FindString.
            If txtFind.Text.Trim <> "" Then
                m_Filter.FindString = txtFind.Text.Trim
                SetIspisFilter(stat_lblFIND_text.Text & " '" & m_Filter.FindString & "'")
            Else
                m_Filter.FindString = ""
            End If


            'POSLOVNI PROSTOR
            If cbPoslovniProstor.Checked = True And m_Filter.POSLOVNI_PROSTOR_ID > 0 Then
                SetIspisFilter("Poslovni prostor: " & m_Filter.POSLOVNI_PROSTOR)
            Else
                m_Filter.POSLOVNI_PROSTOR_ID = 0
                m_Filter.POSLOVNI_PROSTOR = ""
                lblPoslovniProstor.Text = ""
            End If

            'KAPLATNI UREDJAJ
            If cbNU.Checked = True And m_Filter.NAPLATNI_UREDJAJ_ID > 0 Then
                SetIspisFilter("Naplatni uređaj: " & m_Filter.NAPLATNI_UREDJAJ)
            Else
                m_Filter.NAPLATNI_UREDJAJ_ID = 0
                m_Filter.NAPLATNI_UREDJAJ = ""
                LBLNU.Text = ""
            End If


            'COMPANY
            If cbCompany.Checked = True And m_Filter.CompanyID > 0 Then
                SetIspisFilter("Firma: " & m_Filter.CompanyName)
            Else
                m_Filter.CompanyID = 0
                m_Filter.CompanyName = ""
                lblCompany.Text = ""
            End If

            'KONTAKT
            If cbKontakt.Checked = True And m_Filter.ContactID <> Nothing Then
                SetIspisFilter("Kontakt: " & m_Filter.ContactName)
            Else
                m_Filter.ContactID = Nothing
                lblContact.Text = ""
            End If

            'ČLANSKA
            If cbClanskaIskaznica.Checked = True Then
                ' Unlike most criteria, the membership card and document lines depend only on the
                ' checkbox, so a summary line is added even when no id was chosen.
                SetIspisFilter("Članska iskaznica: " & m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION.ToString)
            Else
                m_Filter.CLANSKA_ISKAZNICA_ID = 0
                lblCLANSKA_ISKAZNICA.Text = ""
            End If

            'DOC
            If cbDokument.Checked = True Then
                SetIspisFilter("Dokument: " & m_Filter.DOKUMENT.ToString)
            Else
                m_Filter.DOKUMENT_ID = 0
                lblDocument.Text = ""
            End If
            'ODABRANA VRSTA RACUNA
            If cbBillSpecificarion.Checked = True And m_Filter.VRSTA_ID > 0 Then
                SetIspisFilter(cbBillSpecificarion.Text & ": " & m_Filter.VRSTA)
            Else
                m_Filter.VRSTA_ID = 0
                lblBillSpecificarion.Text = ""
            End If


            'ODABRANA LOKACIJA
            If cbProfitniCentar.Checked = True And m_Filter.MJESTO_TROSKA_ID > 0 Then
                ' The profit centre summary uses the label text, which LoadFilter fills by looking
                ' up the id.
                SetIspisFilter("Profitni centar: " & lblProfitniCentar.Text)
            Else
                m_Filter.MJESTO_TROSKA_ID = 0
                lblProfitniCentar.Text = ""
            End If


            'ODABRANO SKLADIŠTE
            If cbSklasiste.Checked = True And m_Filter.SKLADISTE_ID > 0 Then
                SetIspisFilter("Skladište: " & m_Filter.SKLADISTE)
            Else
                m_Filter.SKLADISTE_ID = 0
                m_Filter.SKLADISTE = ""
                lblSkladiste.Text = ""
            End If

            'DATE
            If cbDate.Checked = True Then
                ' Dates are taken from the pickers only here. When the box is unchecked they are
                ' reset to Nothing, and LoadFilter reads that as "no date criterion".
                m_Filter.DateFrom = dtStart.Value
                m_Filter.DateTo = dtEnd.Value
                SetIspisFilter("Računi od " & DateToString(m_Filter.DateFrom, True) & " do " & DateToString(m_Filter.DateTo, True))
            Else
                m_Filter.DateFrom = Nothing
                m_Filter.DateTo = Nothing
            End If

            'USER
            If cbUser.Checked = True And m_Filter.KorisnikID > 0 Then
                SetIspisFilter("Dokument sastavio: " & m_Filter.Korisnik)
            Else
                m_Filter.KorisnikID = 0
                lblUserAssign.Text = ""
            End If


            'NACIN PLACANJA
            If cbNacinPlacanja.Checked = True And m_Filter.PAYMENT_TYPE_ID > 0 Then
                SetIspisFilter("Način plaćanja: " & m_Filter.PAYMENT_TYPE)
            Else
                m_Filter.PAYMENT_TYPE_ID = 0
                lblNacinPlacanja.Text = ""
            End If

            'IS_PAID
            If cbPlacanja.Checked = True Then
                m_Filter.IS_PLACANJE = True
                ' The combo's index is stored so that LoadFilter can select the same entry again.
                m_Filter.PLACANJE_INDEX = cmbPlacanja.SelectedIndex
                SetIspisFilter("Status plaćanja: " & cmbPlacanja.Text)
            Else
                m_Filter.IS_PLACANJE = False
            End If

            'VALUTA
            SetIspisFilter("Valuta: " & G_Postavke_DB.BASE_VALUTA_ISO)

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Appends one line to the summary and adds a line break only when text is already there: ""
    ''' plus "A" gives "A", then adding "B" gives "A" newline "B". It expects m_FilterIspis to be
    ''' already set, which SetFilter does by resetting it to empty.
    ''' </summary>
    Public Sub SetIspisFilter(ByVal sMessage As String)
        Try
            If m_FilterIspis.Trim <> "" Then m_FilterIspis = m_FilterIspis & vbNewLine
            m_FilterIspis = m_FilterIspis & sMessage
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The rights check runs before InitializeComponent. A user with none of the three rights gets
    ''' a message, and the form is disposed before any controls are built. The rights overrides run
    ''' after LoadFilter, so they replace whatever the passed filter had loaded into those controls.
    ''' </summary>
    Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, Optional bMultiSelect As Boolean = False)
        'PROVJERA PRAVA =============================================================================================
        'Ukoliko nema prava diže se samo
        'ALL ILI NP SAMO
        If G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS = False And G_Korisnik_Logged.USR_CAN_VIEW_CURRENT_DAY_BILLS = False And G_Korisnik_Logged.IsAdmin = False Then
            MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Dispose() : Exit Sub
        End If

        InitializeComponent()
        lblTitle.Text = "Knjiga izlaznih računa"
        m_Filter = oFilter
        SetControls()
        LoadFilter()

        'POSTAVI SELECT TYPE IF MULISELECT =======================================
        If bMultiSelect = True Then
            ' Extended lets the user select several rows; otherwise only one row can be selected
            ' at a time.
            grdItems.DisplayLayout.Override.SelectTypeRow = SelectType.Extended
        Else
            grdItems.DisplayLayout.Override.SelectTypeRow = SelectType.Single
        End If

        'PPOSTAVI SELECT MOD =====================================================
        bIsSelectActive = bSelectMode
        ' Select mode shows panSelect in place of pan2.
        If bSelectMode = True Then 'ACTIVATE SELECT MODE
            panSelect.Visible = True
            pan2.Visible = False
        Else
            panSelect.Visible = False
            pan2.Visible = True
        End If

        'USER'S  Documents  ======================================================
        If m_Filter.KorisnikID = 0 Then
            cbUser.Checked = False : panUser.Visible = False
        Else
            cbUser.Checked = True : panUser.Visible = True : lblUserAssign.Text = m_Filter.Korisnik
        End If
        '========================================================================
        'PROVJERA PRAVA =========================================================
        'Ukoliko nema prava  ALL 
        If G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS = True Then
            cbDate.AutoCheck = True 'Ima prava da vidi sve
        Else
            'Inače zaključaj 
            'ne mogu birati DATE SELEKCIJU i prikazat će se ovoga dana
            cbDate.AutoCheck = False
            cbDate.Checked = True : panDate.Visible = True
            dtStart.Value = DateToMinHour(Now()) : dtEnd.Value = DateToMaxHour(Now())
            Call SET_GUI_FORM_CALENDAR_COMBO_WIN(dtStart, False)
            Call SET_GUI_FORM_CALENDAR_COMBO_WIN(dtEnd, False)
        End If

        'PROVJERA PRAVA =========================================================
        'Ukoliko nema prava  ALL ili NU sifter 
        If G_Korisnik_Logged.USR_CAN_VIEW_ALL_NP_PP_BILLS = True Or G_Korisnik_Logged.IsAdmin = True Then
            cbNU.AutoCheck = True
            cbPoslovniProstor.AutoCheck = True
        Else
            'Inače zaključaj 
            cbNU.AutoCheck = False
            cbPoslovniProstor.AutoCheck = False
            cbPoslovniProstor.Checked = True
            cbNU.Checked = True
            panNU.Visible = True
            panPoslovniProstor.Visible = True
            btnListNU.Visible = False
            btnListaPoslovniProstori.Visible = False
            lblPoslovniProstor.Width = panNU.Width - 2
            LBLNU.Width = panNU.Width - 2

            'MAKE FILTERS FOR THIS COMPUTER
            If m_Filter.POSLOVNI_PROSTOR_ID = 0 Then
                m_Filter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_VP.ID
                m_Filter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_VP.v_oznaka_poslovnog_prostora
                lblPoslovniProstor.Text = G_POSLOVNI_PROSTOR_VP.v_oznaka_poslovnog_prostora
            End If
            If m_Filter.NAPLATNI_UREDJAJ_ID = 0 Then
                m_Filter.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_VP.ID
                m_Filter.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_VP.OZNAKA
                LBLNU.Text = G_NAPLATNI_UREDJAJ_VP.OZNAKA
            End If


        End If

        btnAdd.Enabled = True


    End Sub

    ''' <summary>
    ''' Copies m_Filter into the controls, checking each box and showing its panel when its value is
    ''' present. Presence means an id above 0, except for contact and user, which are compared with
    ''' Nothing, and the date, which is compared with its default.
    ''' </summary>
    Public Sub LoadFilter()
        Try
            'Load Filters
            '(LOADS LAST USED FILERTS VALUES) OR (DEFALT VALUES AFTER LOGON)
            'COMPANY
            If m_Filter.CompanyID > 0 Then
                cbCompany.Checked = True
                panCompany.Visible = True
                lblCompany.Text = m_Filter.CompanyName
            Else
                cbCompany.Checked = False
                panCompany.Visible = False
            End If

            'CONTACT
            If m_Filter.ContactID <> Nothing Then
                cbKontakt.Checked = True
                panKontakt.Visible = True
                lblContact.Text = m_Filter.ContactName
            Else
                cbKontakt.Checked = False
                panKontakt.Visible = False
            End If

            If m_Filter.POSLOVNI_PROSTOR_ID > 0 Then
                cbPoslovniProstor.Checked = True
                panPoslovniProstor.Visible = True
                lblPoslovniProstor.Text = m_Filter.POSLOVNI_PROSTOR
            Else
                cbPoslovniProstor.Checked = False
                panPoslovniProstor.Visible = False
            End If


            'KAPLATNI UREDJAJ
            If m_Filter.NAPLATNI_UREDJAJ_ID > 0 Then
                cbNU.Checked = True
                panNU.Visible = True
                LBLNU.Text = m_Filter.NAPLATNI_UREDJAJ
            Else
                cbNU.Checked = False
                panNU.Visible = False
            End If

            'NACIN PLACANJA
            If m_Filter.PAYMENT_TYPE_ID > 0 Then
                cbNacinPlacanja.Checked = True
                panNacinPlacanja.Visible = True
                lblNacinPlacanja.Text = m_Filter.PAYMENT_TYPE
            Else
                cbNacinPlacanja.Checked = False
                panNacinPlacanja.Visible = False
            End If

            'CLANSKA ISKAZNICA
            If m_Filter.CLANSKA_ISKAZNICA_ID > 0 Then
                cbClanskaIskaznica.Checked = True
                panCLANSKA_ISKAZNICA.Visible = True
                lblCLANSKA_ISKAZNICA.Text = m_Filter.CLANSKA_ISKAZNICA_IDENTIFICATION
            Else
                cbClanskaIskaznica.Checked = False
                panCLANSKA_ISKAZNICA.Visible = False
            End If

            'DATE
            If Not m_Filter.DateFrom.Equals(Nothing) Then
                cbDate.Checked = True
                panDate.Visible = True
                dtStart.Value = m_Filter.DateFrom
                dtEnd.Value = m_Filter.DateTo
            Else
                cbDate.Checked = False
                panDate.Visible = False
            End If

            'CHECK BOX PLACANJA
            If m_Filter.IS_PLACANJE = True Then
                cbPlacanja.Checked = True
                cmbPlacanja.Visible = True
                ' The stored index must exist in cmbPlacanja's items, or the exception is caught
                ' below and shown as a message.
                cmbPlacanja.SelectedIndex = m_Filter.PLACANJE_INDEX
            Else
                cbPlacanja.Checked = False
                cmbPlacanja.Visible = False
            End If

            'USER
            If m_Filter.KorisnikID <> Nothing Then
                cbUser.Checked = True
                panUser.Visible = True
                lblUserAssign.Text = m_Filter.Korisnik
            Else
                cbUser.Checked = False
                panUser.Visible = False
            End If

            'PROFIT CENTER
            If m_Filter.MJESTO_TROSKA_ID > 0 Then
                cbProfitniCentar.Checked = True
                panProfitniCentar.Visible = True
                ' Only the id is kept for the profit centre, so the label text is looked up by id.
                lblProfitniCentar.Text = GetMjestaTroska_By_ID(m_Filter.MJESTO_TROSKA_ID)
            Else
                cbProfitniCentar.Checked = False
                panProfitniCentar.Visible = False
            End If
            txtFind.Text = m_Filter.FindString

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


#End Region


    ''' <summary>
    ''' Pressing Enter opens the detail of the active bill, the same action as a double-click
    ''' outside select mode.
    ''' </summary>
    Private Sub grdAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            btnDetail_Click(Nothing, Nothing)
        End If
    End Sub


    ''' <summary>
    ''' A row whose PRICE_NETTO is below zero gets red text. A failure, such as a missing column,
    ''' shows a message for that row.
    ''' </summary>
    Private Sub grdAccount_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
        Try
            If e.Row.Cells("PRICE_NETTO").Value < 0 Then
                e.Row.Appearance.ForeColor = Color.Red
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region "CHECHBOX"

    ''' <summary>
    ''' Unchecking only hides the panel; the company values stay in m_Filter until SetFilter clears
    ''' them.
    ''' </summary>
    Private Sub cbCompany_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCompany.CheckedChanged
        panCompany.Visible = cbCompany.Checked
        If cbCompany.Checked = True And m_FORM_LOADED = True Then btnListComp_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Only the panel visibility changes here; the dates reach m_Filter in SetFilter.
    ''' </summary>
    Private Sub cbDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDate.CheckedChanged
        panDate.Visible = cbDate.Checked
    End Sub

#End Region

    ''' <summary>
    ''' Works like the company handler: it shows the panel and opens the card picker only once the
    ''' form is loaded.
    ''' </summary>
    Private Sub cbGodina_CheckedChanged(sender As Object, e As EventArgs) Handles cbClanskaIskaznica.CheckedChanged
        panCLANSKA_ISKAZNICA.Visible = cbClanskaIskaznica.Checked
        If cbClanskaIskaznica.Checked = True And m_FORM_LOADED = True Then btnList_CLANSKA_ISKAZNICA_Click(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Refreshes the row count whenever the user changes a grid column filter.
    ''' </summary>
    Private Sub grdData_AfterRowFilterChanged(sender As Object, e As AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        SetHeader()
    End Sub

    ''' <summary>
    ''' Counts only the rows that pass the grid's filter, leaving out group-by rows, and shows the
    ''' count as the grid caption; any error is silently ignored.
    ''' </summary>
    Public Sub SetHeader()
        Try
            Me.grdItems.Text = "Broj stavki u listi: " + Me.grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString()
        Catch ex As Exception
        End Try
    End Sub

End Class
