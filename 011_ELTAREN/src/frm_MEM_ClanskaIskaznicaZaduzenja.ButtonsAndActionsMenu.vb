' Handles the clicks and menu actions of a form built around the m_ClanskaIskaznica record. The
' form's state is kept in m_mode: 3 saves as a new record, 1 saves as an update, and 2 blocks
' edits until btnEdit or an admin's btnSave switches it to 1. Database work goes through
' frm_BASE_DB_Get in a fixed order: SetAction picks the action and its argument, ShowDialog runs
' it, isOK with ResObj or m_bw_ErrMess gives the outcome, and the caller disposes it. After data
' changes, handlers set IsChanged, call RefreshData, and call TerminalRefresh when an external
' card setting is non-empty or ISAPI_IS_ACTIVE is on.
Imports System
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports Microsoft.Reporting.WinForms
Imports System.Net.Http
Imports System.Drawing

Imports Newtonsoft
Imports Newtonsoft.Json
Imports System.Web.URLSecurity

Partial Public Class frm_MEM_ClanskaIskaznicaZaduzenja
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public flag for whoever opened this form. It is set True after a successful save and
    ''' whenever a child dialog reports a change. Nothing in this code resets it to False.
    ''' </summary>
    Public IsChanged As Boolean = False
    Dim myObjUser As New DAL_DB_CLANARINE(G_ConString)
    ''' <summary>
    ''' Read only by cbActive_CheckedChanged. The date picker can be enabled only while this flag is
    ''' True, so unchecking cbActive earlier clears and disables the date instead.
    ''' </summary>
    Dim m_FORM_LOADED As Boolean = False


#Region "Textbox events"

    ''' <summary>
    ''' Opens the linked contact's detail dialog. When CONTACT_ID is Guid.Empty, no contact is
    ''' linked and the click does nothing.
    ''' </summary>
    Private Sub lblContact_Click(sender As Object, e As EventArgs) Handles lblContact.Click
        Try
            If m_ClanskaIskaznica.CONTACT_ID.Equals(Guid.Empty) Then
            Else
                ' The returned BASE_Contact reports through IS_CHANGED whether the contact was
                ' edited. Both follow-up steps below depend on that flag.
                Dim bBase_Contact As BASE_Contact = mod_Functions.ShowContactDetail(m_ClanskaIskaznica.CONTACT_ID, 2, False)
                If bBase_Contact.IS_CHANGED Then
                    RefreshData()
                End If
                ' Terminal sync runs only when the contact changed and either the external card
                ' app setting is non-empty or ISAPI is active.
                If bBase_Contact.IS_CHANGED And (G_Postavke_LOCAL.EXTERNAL_CARD_APP_RENVORIA <> "" Or G_Postavke_DB.ISAPI_IS_ACTIVE) Then
                    TerminalRefresh()
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Buttons"

    ''' <summary>
    ''' Does two jobs. In mode 2 it acts as an edit switch and never saves: an admin gets SetMode(1)
    ''' and anyone else gets a message. In other modes it validates, copies the controls into the
    ''' record and saves through frm_BASE_DB_Get.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If (m_mode = 2) Then
            'gumb je za izmjenu
            If (G_Korisnik_Logged.IsAdmin = True) Then
                SetMode(1)
                Exit Sub
            Else
                MessageBox.Show("Korisnik nije administrator!" & vbNewLine & " Za mjenjanje parametara artikla obratite se administratoru.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        Try
            ' Validation runs before SetData, so a failed check leaves m_ClanskaIskaznica
            ' untouched. SetData must run before SetAction, because the action receives the record
            ' object itself.
            If (ValidateFields() = False) Then Exit Sub

            SetData()


            Dim DB_Get As New frm_BASE_DB_Get
            ' Mode 3 inserts a new record; every other mode that reaches this point (in practice
            ' 1) updates the existing one.
            If m_mode = 3 Then
                DB_Get.SetAction(toAction.MEM_MC_New, m_ClanskaIskaznica)
            Else
                DB_Get.SetAction(toAction.MEM_MC_Update, m_ClanskaIskaznica)
            End If
            DB_Get.ShowDialog()

            If DB_Get.isOK Then
                ' ResObj is cast with CInt and stored as the record ID. For an insert, this is
                ' what gives the in-memory record its new key before RefreshData reloads it.
                m_ClanskaIskaznica.ID = CInt(DB_Get.ResObj)
                IsChanged = True
                RefreshData()
                ' Here the terminal refresh depends on EXTERNAL_SN_SNACK_DB_PATH or
                ' ISAPI_IS_ACTIVE. The other handlers in this form test EXTERNAL_CARD_APP_RENVORIA
                ' instead.
                If (G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH <> "" Or G_Postavke_DB.ISAPI_IS_ACTIVE) Then
                    TerminalRefresh()
                End If
            Else
                MessageBox.Show(DB_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            DB_Get.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#Region "PROTOZOA"
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets the user pick a record type from frm_MEM_ClanarinaTipLista. If the list closes with OK
    ''' but no active row, the current TYPE stays as it was.
    ''' </summary>
    Private Sub btnListClanarinaTip_Click(sender As Object, e As EventArgs) Handles btnListClanarinaTip.Click
        Try

            Dim frm As New frm_MEM_ClanarinaTipLista(True)
            If frm.ShowDialog = DialogResult.OK Then
                If frm.grdImputs.ActiveRow Is Nothing Then
                Else
                    ' Name, ID and amount are copied together, and neIznos is overwritten with the
                    ' chosen type's CHOSED_IZNOS. Any amount typed earlier is lost.
                    m_ClanskaIskaznica.TYPE = frm.CHOSED_NAME
                    m_ClanskaIskaznica.TYPE_ID = frm.CHOSED_ID
                    lblClanarinaTip.Text = frm.CHOSED_NAME
                    neIznos.Value = frm.CHOSED_IZNOS
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Acts only in mode 1 or 3, where it asks before discarding the input. In mode 2 the click
    ''' does nothing.
    ''' </summary>
    Private Sub btnCancel_Click_1(sender As Object, e As EventArgs) Handles btnCancel.Click
        'gumb se nalazi na formi u kojoj se nalaze kontola za unos tako da je to rezultat poništa unosa!
        Try
            If (m_mode = 1 Or m_mode = 3) Then
                If (MessageBox.Show("Izlaz iz izmjene radnje bez snimanja promjena?", "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK) Then
                    ' m_mode is set back to 2 before Close, so any code that later reads m_mode
                    ' sees the form as not being edited.
                    m_mode = 2
                    Close()
                Else
                    Exit Sub
                End If
            Else

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Moves from mode 2 to mode 1 without any admin check. In any other mode the click is ignored.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If (m_mode = 2) Then
            'READY FOR EDIt
            m_mode = 1
            SetMode(m_mode)
        Else

        End If
    End Sub

    ''' <summary>
    ''' Admin only. It loads the history for the current record ID through MEM_MC_History and passes
    ''' the raw ResObj to frm_MEM_History.LoadDATA.
    ''' </summary>
    Private Sub btnHistory_Click(sender As Object, e As EventArgs) Handles btnHistory.Click
        Try
            If G_Korisnik_Logged.IsAdmin Then
                Dim frm As New frm_BASE_DB_Get
                frm.SetAction(toAction.MEM_MC_History, m_ClanskaIskaznica.ID)
                frm.ShowDialog()
                If frm.isOK Then
                    Dim frmis As New frm_MEM_History
                    frmis.LoadDATA(frm.ResObj)
                    frmis.ShowDialog()
                Else
                    MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                frm.Dispose()
            Else
                MessageBox.Show("Samo administrator ima ovlasti pokretanja ove opcije!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Shared by two context menus. The menu's Owner is cast to ContextMenuStrip, and its
    ''' SourceControl tells which control was right-clicked, so one handler can copy the Text of any
    ''' control. Passing False to SetDataObject means the clipboard does not keep the text after the
    ''' application exits. Errors are swallowed silently.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem2.Click, KopirajToolStripMenuItem.Click
        Try
            Dim mi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim CMS As ContextMenuStrip = CType(mi.Owner, ContextMenuStrip)

            System.Windows.Forms.Clipboard.SetDataObject(CMS.SourceControl.Text, False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears one linked value according to which label opened the menu. It is ignored in mode 2.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PonistiToolStripMenuItem.Click
        If (m_mode = 2) Then Exit Sub

        Dim mi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim CMS As ContextMenuStrip = CType(mi.Owner, ContextMenuStrip)
        Dim SourceNAME As Control = CMS.SourceControl
        ' Each branch resets the name, the key and the label together. Company and type IDs go to
        ' 0 and the contact ID goes to Guid.Empty, which is the value lblContact_Click treats as
        ' "no contact". A menu opened from any other control changes nothing.
        If SourceNAME.Equals(lblCompany) Then
            m_ClanskaIskaznica.CompanyName = ""
            m_ClanskaIskaznica.COMPANY_ID = 0
            lblCompany.Text = ""
        ElseIf SourceNAME.Equals(lblContact) Then
            m_ClanskaIskaznica.ContactName = ""
            m_ClanskaIskaznica.CONTACT_ID = Guid.Empty
            lblContact.Text = ""
        ElseIf SourceNAME.Equals(lblClanarinaTip) Then
            m_ClanskaIskaznica.TYPE = ""
            m_ClanskaIskaznica.TYPE_ID = 0
            lblClanarinaTip.Text = ""
        End If
    End Sub

#End Region


    ''' <summary>
    ''' LoadStaticStrings must come after InitializeComponent, because it can only act on controls
    ''' that already exist.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        LoadStaticStrings()
    End Sub


#Region "ZADUZENJA"

    ''' <summary>
    ''' Opens the charges list filtered by both the record ID and its IDENTIFICATION. The False
    ''' argument is marked as not opening detail by default.
    ''' </summary>
    Private Sub btnBill_Click(sender As Object, e As EventArgs) Handles btnZaduzenja.Click
        Try

            Dim mParam As New BASE_FILTER
            mParam.CLANSKA_ISKAZNICA_ID = m_ClanskaIskaznica.ID
            mParam.CLANSKA_ISKAZNICA_IDENTIFICATION = m_ClanskaIskaznica.IDENTIFICATION

            Dim frm As New frm_MEM_ZaduzenjaLista(mParam, False) ' TRUE - DEFAULT, OPEN DETAIL
            frm.ShowDialog()
            If frm.ISChanged Then
                IsChanged = True 'hack
                RefreshData()
            End If

            ' This terminal refresh runs after the list closes whether or not anything changed. It
            ' depends only on the external settings.
            If (G_Postavke_LOCAL.EXTERNAL_CARD_APP_RENVORIA <> "" Or G_Postavke_DB.ISAPI_IS_ACTIVE) Then
                TerminalRefresh()
            End If
            frm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows entry and exit records for the current month up to now. For example, opened on the
    ''' 17th at 14:30, the filter runs from the 1st at 00:00 to the 17th at 14:30.
    ''' </summary>
    Private Sub btnPosjete_Click(sender As Object, e As EventArgs) Handles btnPosjete.Click
        Try

            Dim mParam As New BASE_FILTER()
            mParam.INDEX = 0
            mParam.CLANSKA_ISKAZNICA_ID = m_ClanskaIskaznica.ID
            mParam.CLANSKA_ISKAZNICA_IDENTIFICATION = m_ClanskaIskaznica.IDENTIFICATION
            mParam.DateFrom = New DateTime(Now.Year, Now.Month, 1)
            mParam.DateTo = Now()

            Dim frm As New frm_UI_ULAZI_IZLAZI_Lista(mParam)
            frm.ShowDialog()

            frm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' The end-of-membership date is editable only when cbActive is unchecked, the form is loaded
    ''' and m_mode is not 2. Every other case, including checking the box again, clears
    ''' datPrestankaClanstva and disables it.
    ''' </summary>
    Private Sub cbActive_CheckedChanged(sender As Object, e As EventArgs) Handles cbActive.CheckedChanged
        Try
            If cbActive.Checked = False And m_FORM_LOADED And m_mode <> 2 Then
                mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(datPrestankaClanstva, True)
            Else
                datPrestankaClanstva.Value = Nothing
                mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(datPrestankaClanstva, False)
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub


#End Region

#Region "DOKUMENTI - Izdavanje članske iskaznice i sl"

    ''' <summary>
    ''' Shows a small print menu. Option 1 prints the record itself, option 2 prints a report of
    ''' open charges, and option 3 or closing the menu does nothing. The chosen option is also kept
    ''' in _CHOSED_OPTION.
    ''' </summary>
    Private Sub btnDokumentiIspis_Click(sender As Object, e As EventArgs) Handles btnDokumentiIspis.Click
        Try
            Dim frmOption As New frm_BASE_ChoseFORM(True)

            frmOption.StartPosition = FormStartPosition.Manual
            ' The menu's right edge is placed at the cursor. For example, with the cursor at X=800
            ' and the menu 300 wide, its left edge lands at 500, at the cursor's Y.
            frmOption.Location = New Point(Cursor.Position.X - frmOption.Width, Cursor.Position.Y)
            frmOption.ADD_OPTION(1, "Članska iskaznica", 0)
            frmOption.ADD_OPTION(2, "Pregled otvorenih zaduženja", 0)
            frmOption.ADD_OPTION(3, "Odustani", 0)

            If frmOption.ShowDialog() = DialogResult.OK Then
                _CHOSED_OPTION = frmOption.OptionChosed
                If frmOption.OptionChosed = 1 Then
                    Try
                        ' With no CARD_TEMPLATE_PATH set, the label dialog
                        ' frm_MEM_CLANSKE_NALJEPNICE is used. Otherwise frm_Report fills its local
                        ' report and is shown only if IspisIskaznice returns True.
                        If G_POSTAVKE_MEMBERSHIP.CARD_TEMPLATE_PATH = "" Then
                            Dim c As New frm_MEM_CLANSKE_NALJEPNICE(m_ClanskaIskaznica)
                            c.ShowDialog()
                            c.Dispose()
                        Else
                            Dim frm As New frm_Report
                            If (frm.IspisIskaznice(frm.rptViewer.LocalReport, m_ClanskaIskaznica) = True) Then
                                frm.ShowDialog()
                            End If
                            frm.Dispose()
                        End If
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                ElseIf frmOption.OptionChosed = 2 Then
                    Dim mParam As New BASE_FILTER
                    mParam.CLANSKA_ISKAZNICA_ID = m_ClanskaIskaznica.ID
                    mParam.CLANSKA_ISKAZNICA_IDENTIFICATION = m_ClanskaIskaznica.IDENTIFICATION
                    ' IS_OZ True with OZ_INDEX 0 is the filter pair used for open charges. The
                    ' group-closing action in btnAkcije_Click sends the same filter.
                    mParam.IS_OZ = True
                    mParam.OZ_INDEX = 0

                    Dim DBG As New frm_BASE_DB_Get
                    DBG.SetAction(toAction.MEM_ZAD_Search, mParam)
                    DBG.ShowDialog()

                    If (DBG.isOK) Then
                        Dim dt As DataTable = DBG.ResObj
                        ' An empty result ends the handler with a message instead of opening an
                        ' empty report. DBG is disposed on this path before Exit Sub.
                        If dt.Rows.Count = 0 Then
                            MessageBox.Show("Nema otvorenih zaduženja!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            DBG.Dispose()
                            Exit Sub
                        End If

                        Dim rData As New FIN_REPORT
                        rData.DT_TIMPUT = dt
                        rData.FILTER_ISPIS = "-"
                        rData.REPORT_TITLE = "Otvorena zaduženja  - " & m_ClanskaIskaznica.IDENTIFICATION

                        Dim frm As New frm_Report
                        frm.MEM_IZV_ZADUZENJA_DETALJNI(frm.rptViewer.LocalReport, rData)
                        frm.ShowDialog()
                        frm.Dispose()
                    Else
                        MessageBox.Show(DBG.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    DBG.Dispose()
                End If
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


#End Region

#Region "AKCIJE"
    ''' <summary>
    ''' Builds an action menu. Options 1 to 3 are added only when MEM_HAVE_ZADUZENJA is on,
    ''' LoadPredlosci_DB(5) adds template entries, and 99 cancels. After OK, the fixed IDs are
    ''' checked first; a template is run only when none of them matched and Option_Predlozak_ID is
    ''' positive.
    ''' </summary>
    Private Sub btnAkcije_Click(sender As Object, e As EventArgs) Handles btnAkcije.Click
        Try
            Dim frmOption As New frm_BASE_ChoseFORM(True)

            frmOption.StartPosition = FormStartPosition.Manual
            frmOption.Location = New Point(Cursor.Position.X - frmOption.Width, Cursor.Position.Y)
            If G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA Then
                frmOption.ADD_OPTION(1, "Novo zaduženje", 0)
                frmOption.ADD_OPTION(2, "Grupno zatvaranje otvorenih zaduženja", 0)
                frmOption.ADD_OPTION(3, "Novo mjerenje", 0)
            End If

            frmOption.LoadPredlosci_DB(5)

            frmOption.ADD_OPTION(99, "Odustani", 0)

            If frmOption.ShowDialog() = DialogResult.OK Then


                If (frmOption.OptionChosed = 1) Then
                    'NOVO ZADUŽENJE
                    Try
                        If G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA Then
                            ' The charge types are loaded once into the shared G_ZADUZENJA_TIPOVI.
                            ' The success branch assigns nothing here, and the code below reads
                            ' G_ZADUZENJA_TIPOVI.Rows directly.
                            If G_ZADUZENJA_TIPOVI Is Nothing Then
                                Dim DB_Get As New frm_BASE_DB_Get
                                DB_Get.SetAction(toAction.FIN_ZAD_Tipovi_List, Nothing)
                                DB_Get.ShowDialog()
                                If DB_Get.isOK Then

                                Else
                                    MessageBox.Show(DB_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    DB_Get.Dispose()
                                    Exit Sub
                                End If
                                DB_Get.Dispose()
                            End If

                            Dim FIN_ZAD_TIP_ID As Integer
                            Dim FIN_ZAD_TIP_NAZIV As String
                            Dim FIN_ZAD_TIP_IZNOS As Double
                            Dim frmIZ As frm_ITEM_LIST
                            ' When exactly one charge type exists, it is used without asking.
                            ' Otherwise the user picks from frm_ITEM_LIST, and a cancel or a
                            ' CHOSED_ID of 0 or less ends the handler.
                            If G_ZADUZENJA_TIPOVI.Rows.Count = 1 Then
                                FIN_ZAD_TIP_ID = GetValue(G_ZADUZENJA_TIPOVI.Rows(0), "ZT_ID")
                                FIN_ZAD_TIP_NAZIV = GetValue(G_ZADUZENJA_TIPOVI.Rows(0), "ZT_NAZIV")
                                FIN_ZAD_TIP_IZNOS = GetValue(G_ZADUZENJA_TIPOVI.Rows(0), "ZT_IZNOS")
                            Else
                                'choose TIP ZADUZENJA
                                frmIZ = New frm_ITEM_LIST(True, 50, False, 500)
                                If frmIZ.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                    If (frmIZ.CHOSED_ID > 0) Then
                                        FIN_ZAD_TIP_ID = frmIZ.CHOSED_ID
                                        FIN_ZAD_TIP_NAZIV = frmIZ.CHOSED_NAME
                                        FIN_ZAD_TIP_IZNOS = frmIZ.CHOSED_IZNOS
                                    Else
                                        frmIZ.Dispose() : Exit Sub
                                    End If
                                Else
                                    frmIZ.Dispose() : Exit Sub
                                End If
                                frmIZ.Dispose()
                            End If

                            ' The new charge form is put in mode 3, given the chosen type and
                            ' bound to this record's ID before it is shown.
                            Dim frm As New frm_MEM_Zaduzenje

                            frm.SetMode(3)
                            frm.SetType(FIN_ZAD_TIP_ID, FIN_ZAD_TIP_NAZIV, FIN_ZAD_TIP_IZNOS)

                            frm.LoadClanskaIskaznica(m_ClanskaIskaznica.ID) 'HACK
                            frm.ShowDialog()
                            If frm.IsChanged Then
                                b_MEMBERSHIPS_CHANGED = True
                                IsChanged = True
                                ' Only for a charge with TIP_ID 1, the user is offered
                                ' DATE_PERIOD_STOP as the new DATE_VALIDITY. That change is saved
                                ' directly with Update, not through frm_BASE_DB_Get, and is then
                                ' reloaded and pushed to the terminal.
                                If frm.m_Zaduzenje.TIP_ID = 1 Then
                                    If MessageBox.Show("Da li želite datum valjanosti iskaznice postaviti na '" & DateToString(frm.m_Zaduzenje.DATE_PERIOD_STOP) & "'?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                        m_ClanskaIskaznica.DATE_VALIDITY = frm.m_Zaduzenje.DATE_PERIOD_STOP
                                        m_ClanskaIskaznica.Update()
                                        RefreshData()
                                        If (G_Postavke_LOCAL.EXTERNAL_CARD_APP_RENVORIA <> "" Or G_Postavke_DB.ISAPI_IS_ACTIVE) Then
                                            TerminalRefresh()
                                        End If
                                    End If
                                End If
                            End If
                        Else

                            ' Reached only if option 1 is chosen while MEM_HAVE_ZADUZENJA is off.
                            ' It opens a blank new charge with no type and no linked record.
                            Dim frm As New frm_MEM_Zaduzenje
                            frm.SetMode(3)
                            frm.ShowDialog()

                            If frm.IsChanged Then
                                IsChanged = True
                            End If
                        End If
                    Catch ex As Exception
                        Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                ElseIf (frmOption.OptionChosed = 2) Then
                    'ZATVARANJE
                    If m_mode <> 2 Then Exit Sub
                    ' Group closing runs only in mode 2. It fetches the open charges, builds a
                    ' description and a total for the payment dialog, and then spreads the amount
                    ' actually paid over the charges.
                    Try

                        Dim mParam As New BASE_FILTER
                        mParam.CLANSKA_ISKAZNICA_ID = m_ClanskaIskaznica.ID
                        mParam.CLANSKA_ISKAZNICA_IDENTIFICATION = m_ClanskaIskaznica.IDENTIFICATION
                        mParam.IS_OZ = True
                        mParam.OZ_INDEX = 0

                        Dim DBG As New frm_BASE_DB_Get
                        DBG.SetAction(toAction.MEM_ZAD_Search, mParam)
                        DBG.ShowDialog()
                        Dim dt As DataTable
                        If (DBG.isOK) Then
                            dt = DBG.ResObj
                            If dt.Rows.Count = 0 Then
                                MessageBox.Show("Nema otvorenih zaduženja!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                DBG.Dispose()
                                Exit Sub
                            End If
                        Else
                            MessageBox.Show(DBG.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            DBG.Dispose()
                            Exit Sub
                        End If
                        DBG.Dispose()

                        Dim total_Iznos As Double = 0
                        Dim Detailed_info = "Iskaznica: " & m_ClanskaIskaznica.IDENTIFICATION & "-" & m_ClanskaIskaznica.ContactName & vbNewLine & "Zaduženja: "
                        For i As Integer = 0 To dt.Rows.Count - 1
                            ' The first ID is appended directly after "Zaduženja: ", and later IDs
                            ' get a ", " separator. For example, IDs 12 and 15 give "Zaduženja:
                            ' 12, 15".
                            If Detailed_info.Trim.EndsWith(":") Then
                                Detailed_info = Detailed_info & GetStringValue(dt.Rows(i), "ZAD_ID")
                            Else
                                Detailed_info = Detailed_info & ", " & GetStringValue(dt.Rows(i), "ZAD_ID")
                            End If
                            ' ZAD_IZNOS is read as a string and converted with CDbl, so an empty
                            ' or non-numeric value throws and is caught below. For example,
                            ' charges of 30 and 20 give total_Iznos 50.
                            total_Iznos = total_Iznos + CDbl(GetStringValue(dt.Rows(i), "ZAD_IZNOS"))
                        Next

                        Dim frmTR As New frm_BLG_Transaction_Gotovina
                        frmTR.LoadClanskaIskaznica(m_ClanskaIskaznica, Detailed_info, total_Iznos)
                        frmTR.ShowDialog()
                        ' Closing records are written only if the payment dialog reports a change.
                        ' The paid IZNOS can differ from the proposed total.
                        If frmTR.IsChanged Then

                            ' tRacun_iznos is the money left to spread. Rows are handled in the
                            ' order the search returned them, and once it reaches 0 the remaining
                            ' rows get no closing record.
                            Dim tRacun_iznos As Double = frmTR.m_Transaction.IZNOS

                            Dim Pojedinacni_ukupno As Double
                            Dim FIN_Zatvaranje As FIN_Zatvaranje
                            For i As Integer = 0 To dt.Rows.Count - 1
                                If tRacun_iznos > 0 Then
                                    Pojedinacni_ukupno = CDbl(GetStringValue(dt.Rows(i), "ZAD_IZNOS"))
                                    FIN_Zatvaranje = New FIN_Zatvaranje
                                    FIN_Zatvaranje.USER_ID = G_Korisnik_Logged.ID
                                    FIN_Zatvaranje.TRANSACTION_ID = frmTR.m_Transaction.ID
                                    FIN_Zatvaranje.ZADUZENJE_ID = CInt(GetStringValue(dt.Rows(i), "ZAD_ID"))
                                    FIN_Zatvaranje.DATUM = Now()
                                    FIN_Zatvaranje.ZATVARANJE_ID = 5 'SYSTEM ZATVARANJE

                                    ' A charge is closed in full if the remainder covers it,
                                    ' otherwise partly. For example, with 40 paid and charges of
                                    ' 30 and 20, the first gets 30 leaving 10, the second gets 10
                                    ' leaving 0, and any third charge is skipped.
                                    If Pojedinacni_ukupno <= tRacun_iznos Then
                                        FIN_Zatvaranje.IZNOS = Pojedinacni_ukupno
                                        tRacun_iznos = tRacun_iznos - Pojedinacni_ukupno
                                    Else
                                        FIN_Zatvaranje.IZNOS = tRacun_iznos
                                        tRacun_iznos = 0
                                    End If

                                    ' Each closing record is inserted on its own, with no
                                    ' enclosing transaction. An exception part way through leaves
                                    ' the earlier rows already saved.
                                    FIN_Zatvaranje.Insert()

                                End If

                            Next


                        End If

                    Catch ex As Exception
                        Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                ElseIf (frmOption.OptionChosed = 3) Then
                    Try
                        ' A picked item from this list becomes the measurement type of a new
                        ' frm_MEM_Mjerenje in mode 3. Its ID goes to MMT_ID and its name is set
                        ' both on the label and in MEASUERMENT_TYPE.
                        Dim frm As New frm_ITEM_LIST(True, 63, False, 550)
                        If frm.ShowDialog = DialogResult.OK Then
                            If frm.grdItems.ActiveRow Is Nothing Then
                            Else
                                Dim frm1 As New frm_MEM_Mjerenje
                                frm1.SetMode(3)
                                frm1.LoadClanskaIskaznica(m_ClanskaIskaznica)
                                frm1.m_Mjerenje.MMT_ID = frm.CHOSED_ID
                                frm1.lblVrstaMjerenja.Text = frm.CHOSED_NAME
                                frm1.m_Mjerenje.MEASUERMENT_TYPE = frm.CHOSED_NAME
                                frm1.ShowDialog()
                                frm1.Dispose()
                            End If
                        End If
                        frm.Dispose()
                    Catch ex As Exception
                        Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                ElseIf (frmOption.Option_Predlozak_ID > 0) Then
                    ' A chosen template is loaded through cls_Predlozak only in mode 2. IS_RDLC
                    ' decides between the RDLC branch and the other branch.
                    If (m_mode = 2) Then
                        Dim cls_Predlozak As New cls_Predlozak(frmOption.Option_Predlozak_ID)

                        Dim RacunQR As String = ""
                        If (cls_Predlozak.IS_RDLC) Then
                        Else
                            'OFFICE
                            Try

                            Catch ex As Exception
                                MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)

                            End Try
                        End If
                    End If

                End If
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Opens the measurement list filtered by the record ID and its IDENTIFICATION. The record is
    ''' reloaded only if the list reports a change.
    ''' </summary>
    Private Sub btnMjerenja_Click(sender As Object, e As EventArgs) Handles btnMjerenja.Click
        Try
            Dim mParam As New BASE_FILTER
            mParam.CLANSKA_ISKAZNICA_ID = m_ClanskaIskaznica.ID
            mParam.CLANSKA_ISKAZNICA_IDENTIFICATION = m_ClanskaIskaznica.IDENTIFICATION

            Dim frm As New frm_MEM_MjerenjaLista(mParam, False) ' TRUE - DEFAULT, OPEN DETAIL
            frm.ShowDialog()
            If frm.ISChanged Then
                IsChanged = True 'hack
                RefreshData()
            End If

            frm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs a terminal refresh on demand, passing True. Unlike the other handlers, it does not
    ''' first check the external settings.
    ''' </summary>
    Private Sub btnSync_Click(sender As Object, e As EventArgs) Handles btnSync.Click
        TerminalRefresh(True)
    End Sub
End Class
