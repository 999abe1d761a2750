' Drives a service-order form: picker dialogs, grid keyboard navigation, the save, edit and cancel
' flow, and report printing. Each picker writes its choice into the shared m_Nalog order object
' and into the matching label, so screen and object agree until btnSave_Click stores them. Saving
' validates, copies fields through SetData, inserts or updates depending on m_mode, and then
' reloads the screen through LoadData. The same m_mode value decides which keyboard shortcuts,
' context-menu clears and print paths run. Printing builds a report from m_Nalog, then either
' previews it or sends it straight to the printer, and starts a background worker afterwards.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.mod_Global

Partial Public Class frm_SER_ServisniNalog_OPTOMETRIJA
    Inherits System.Windows.Forms.Form

#Region "Defined vars"
    ''' <summary>
    ''' Set to True only after a save finishes without an exception; being public, it can be read
    ''' once the form closes to tell whether the order was stored.
    ''' </summary>
    Public ISChanged As Boolean = False
    Private m_FileCount As Integer = 0
    ''' <summary>
    ''' Passed to the article list so that only its first opening on this form gets True;
    ''' OpenArticalList sets it to False after every opening.
    ''' </summary>
    Private ART_LIST_SHOW_FIRST As Boolean = True
#End Region

    ''' <summary>
    ''' The warehouse type is looked up from the configured service warehouse ID before
    ''' LoadStaticStrings runs. DoEvents lets pending window messages finish before the optional
    ''' maximize from the local settings.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        m_SKLADISTE_TIP = mod_Functions.GetSkladisteTypeBySklad_ID(G_Postavke_DB.SER_SKLADISTE_ID)
        Call LoadStaticStrings()
        Application.DoEvents()
        If G_Postavke_LOCAL.SER_MAXIMIZE_NALOG Then
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

#Region "Contact"
    ''' <summary>
    ''' The chosen contact also replaces the order's company name and ID, because the contact picker
    ''' returns its company along with it. Nothing changes if the dialog is cancelled or returns the
    ''' empty Guid.
    ''' </summary>
    Private Sub btnListContacts_Click(sender As System.Object, e As EventArgs) Handles btnListContacts.Click
        Try
            Dim _frm As New DRATATO.frm_BASE_ContactList(m_Nalog.COMPANY_ID, m_Nalog.COMPANY_NAME, True)
            If _frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' An empty Guid means no contact was picked. The same test is used by
                ' lblContact_Click_1, and the context-menu clear sets this value.
                If Not _frm.CHOSED_CONTACT_ID.Equals(New Guid) Then
                    'ne mogu napuniti opisni objekt firma jer na kartici kontakta nema podatka u koju OJ je raspoređen

                    'dodijeljen kontakt
                    m_Nalog.CONTACT_NAME = _frm.CHOSED_CONTACT_NAME
                    lblContact.Text = _frm.CHOSED_CONTACT_NAME
                    m_Nalog.CONTACT_ID = _frm.CHOSED_CONTACT_ID
                    lblBirthday.Text = DRATATO.Mod_Main.DateToString(_frm.CHOSED_CONTACT_BIRTHDAY, False)
                    m_Nalog.COMPANY_NAME = _frm.CHOSED_COMPANY_NAME
                    m_Nalog.COMPANY_ID = _frm.CHOSED_COMPANY_ID
                    ' The missing-data check only runs when at least one of the two local settings
                    ' asks for it. By then the contact is already assigned, so declining the
                    ' prompt does not undo the assignment.
                    If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MAIL Or G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MOB Then
                        'provjera podatka u postavkama
                        Try
                            ' The message is built in pieces. If only the mail is missing it
                            ' starts with vbCrLf, which Trim later removes. If both are missing it
                            ' becomes the mobile line, a line break, then the e-mail line. Any
                            ' exception inside this block is swallowed, so the assignment above
                            ' stays in place.
                            Dim sTekst As String = ""
                            If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MOB And (_frm.CHOSED_CONTACT_MOBILE = "") Then
                                sTekst = "Kontakt nema unesen broj mobitela!"
                            End If

                            If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MAIL And (_frm.CHOSED_CONTACT_MAIL = "") Then
                                sTekst = sTekst & vbCrLf & "Kontakt nema unesen e-mail!"
                            End If
                            If Not sTekst = "" Then
                                sTekst = sTekst.Trim & vbCrLf & "Želite li unijti podatak koji nedostaje?"
                                If MessageBox.Show(sTekst, "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                                    ' Opens the contact card so the missing mobile or e-mail can
                                    ' be entered; nothing here re-reads the contact afterwards.
                                    Call DRATATO.mod_Functions.ShowContactDetail(_frm.CHOSED_CONTACT_ID, 2, False)
                                End If
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                End If
            End If
            ' Dispose is skipped if an exception is thrown earlier; the outer handler only shows
            ' the message.
            _frm.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#Region "Grid"

    ''' <summary>
    ''' Form-level shortcuts. Esc closes the form and F3 opens the article list. F6 (edit) only acts
    ''' when m_mode is 2, while F9 and F5 (save) act in every mode except 2. Any other key goes to
    ''' ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F3 Then
            Call btnArticleList_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F6 Then
            If Not m_mode = 2 Then Exit Sub
            Call btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then
            'Spremi  
            If m_mode = 2 Then Exit Sub
            Call btnSave_Click(Nothing, Nothing)

        Else
            Call mod_Functions.ShowPrecaci(e)
        End If
    End Sub
    ''' <summary>
    ''' Custom cell navigation for the items grid. Each handled key moves the active cell and then
    ''' re-enters edit mode, so the user keeps typing without clicking. Keys the code does not mark
    ''' as handled stay with the cell's own editor.
    ''' </summary>
    Private Sub grdStavke_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        If grdStavke.ActiveRow Is Nothing Then Exit Sub
        If grdStavke.ActiveCell Is Nothing Then Exit Sub

        ' In the OPIS column every key except Tab is left to the editor, so arrows and Enter act
        ' inside the text instead of moving between cells.
        If grdStavke.ActiveCell.Column.Key = "OPIS" Then
            If Not e.KeyCode = Keys.Tab Then
                e.Handled = False
                Exit Sub
            End If
        End If

        If e.KeyCode = Keys.Return Then
            e.Handled = True
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
        ElseIf e.KeyCode = Keys.Down Then
            ' In NAZIV and CODE the Down key is not taken over, so the cell editor receives it.
            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
                Exit Sub
            End If

            e.Handled = True

            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
        ElseIf e.KeyCode = Keys.Up Then
            ' Same exception as for Down: Up in NAZIV or CODE stays with the cell editor.
            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
                Exit Sub
            End If
            e.Handled = True

            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell)
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
        ElseIf e.KeyCode = Keys.Right Then
            e.Handled = True
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCell)
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
        ElseIf e.KeyCode = Keys.Left Then
            e.Handled = True
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PrevCell)
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
        ElseIf e.KeyCode = Keys.Tab Then

            ' Tab is ignored in m_mode 2. In any other mode it moves forward and then skips cells
            ' that cannot enter edit mode.
            If m_mode = 2 Then Exit Sub
            e.Handled = True
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCell)
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

            ' Keeps moving to the next cell until one is actually in edit mode. The loop stops
            ' when NextCell returns False, which means there is nowhere further to move, or when
            ' the active cell becomes Nothing.
            Dim cellTemp = grdStavke.ActiveCell
            While Not cellTemp Is Nothing
                If Not cellTemp.IsInEditMode Then
                    If Not grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCell) Then Exit While
                    grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                Else
                    Exit While
                End If
                cellTemp = grdStavke.ActiveCell
            End While
        End If
    End Sub
    Private Sub btnCoppy_Click(sender As System.Object, e As System.EventArgs)
    End Sub
#End Region

#Region "Save/edit/cancel"

    ''' <summary>
    ''' The order matters. ValidateFields and then SetData must both return True before anything is
    ''' stored, and either one failing exits silently here. m_mode 3 inserts a new order; any other
    ''' mode updates the existing one.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try
            If Not ValidateFields() Then Exit Sub
            If Not SetData() Then Exit Sub
            If m_mode = 3 Then
                m_Nalog.Insert()
            Else
                ''set default status id
                If G_Postavke_LOCAL.SER_DEFAULT_STATUS_ID_QUERY_ON_SAVE > 0 Then


                    ' The status prompt only appears when the setting is above 0 and
                    ' GetServiceStatusByID finds a non-empty name. A setting of 0 skips it, and
                    ' answering No keeps the current STATUS_ID.
                    Dim sStatus As String
                    sStatus = GetServiceStatusByID(G_Postavke_LOCAL.SER_DEFAULT_STATUS_ID_QUERY_ON_SAVE)
                    If sStatus <> "" Then
                        If MessageBox.Show("Da li želite promijeniti status naloga u '" & sStatus & "'?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            'change status
                            m_Nalog.STATUS_ID = G_Postavke_LOCAL.SER_DEFAULT_STATUS_ID_QUERY_ON_SAVE
                        End If
                    End If
                End If
                m_Nalog.Update()
            End If

            ' The form is reloaded from m_Nalog after the store. If Insert or Update throws,
            ' ISChanged keeps its previous value and the screen is not reloaded.
            ISChanged = True
            Call LoadData(m_Nalog)
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Editing is allowed for the user the order is assigned to (USR_ID_ODRADIO), for its creator,
    ''' or for an administrator. Everyone else only gets the message.
    ''' </summary>
    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        'korisnici (autorizacija?), koji nemaju pravo:
        If G_Korisnik_Logged.ID = m_Nalog.USR_ID_ODRADIO Or _
            G_Korisnik_Logged.ID = m_Nalog.USR_ID_CREATED Or _
            G_Korisnik_Logged.IsAdmin Then

            Call SetMode(1)
        Else
            MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Izmjena naloga je dozvoljena korisniku koji je nalog kreirao, korisniku kojemu je nalog dodjeljen te korisniku s administratorskim ovlastima!" & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub
    ''' <summary>
    ''' In m_mode 1 cancel throws away unsaved edits by reloading the order from storage; in every
    ''' other mode it closes the form.
    ''' </summary>
    Private Sub btnCancel_Click_1(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        If m_mode = 1 Then
            RefreshData()
        Else
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Loads the screen from a newly constructed SER_Nalog with the current ID rather than from
    ''' m_Nalog, so field changes that were not saved do not carry over.
    ''' </summary>
    Public Sub RefreshData()
        Try

            Dim _servNalog As SER_Nalog = New SER_Nalog(m_Nalog.ID)
            LoadData(_servNalog)
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by two menu items. The text copied is that of whichever control opened the context
    ''' menu. Passing False to SetDataObject means the clipboard data is not kept after the
    ''' application exits. Errors are ignored.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim _toolStripItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim _parent As ContextMenuStrip = CType(_toolStripItem.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(_parent.SourceControl.Text, False)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clears the contact or the SO link of the control that opened the menu, using the empty Guid
    ''' or 0 as the "none" value that the other handlers test for. Does nothing in m_mode 2 or for
    ''' other controls.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        If m_mode = 2 Then Exit Sub
        Dim _toolStripItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim _parent As ContextMenuStrip = CType(_toolStripItem.Owner, ContextMenuStrip)

        If _parent.SourceControl.Equals(lblContact) Then
            m_Nalog.CONTACT_ID = New Guid
            lblContact.Text = ""
        ElseIf _parent.SourceControl.Equals(lblSO) Then
            m_Nalog.SO_ID = 0
            lblSO.Text = ""
        End If

    End Sub
#End Region

#Region "User"
    ''' <summary>
    ''' A user ID above 0 is required. The assigned user and the organisation unit returned by the
    ''' same dialog are both written to the order and its labels.
    ''' </summary>
    Private Sub btnListUsers_Click(sender As System.Object, e As EventArgs) Handles btnListUsers.Click
        Try
            Dim _frm As New DRATATO.frm_BASE_UserList_1(True, True, False)
            If _frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If _frm.CHOSED_USER_ID > 0 Then
                    m_Nalog.USER_ODRADIO = _frm.CHOSED_USER
                    m_Nalog.USR_ID_ODRADIO = _frm.CHOSED_USER_ID
                    lblUserAssigned.Text = m_Nalog.USER_ODRADIO
                    m_Nalog.OrganisationUnitID = _frm.CHOSED_OU_ID
                    m_Nalog.OrganisationUnit = _frm.CHOSED_OU
                    lblOrganizationUnit.Text = m_Nalog.OrganisationUnit

                End If
            End If
            _frm.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the detail card of the order's assigned user; errors are shown as a message.
    ''' </summary>
    Private Sub lblUserResponsable_Click(sender As System.Object, e As System.EventArgs)
        Try
            Call DRATATO.mod_Functions.ShowUserDetail(m_Nalog.USR_ID_ODRADIO)
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Order type is only replaced when the dialog returns OK and an ID above 0; the name goes to
    ''' both the order and its label.
    ''' </summary>
    Private Sub btnListNalogType_Click(sender As System.Object, e As System.EventArgs) Handles btnListNalogType.Click
        Try
            Dim _frmListSER_NALOG_TYPE As New frm_SER_VrstaLista_ORG(True, True)
            If _frmListSER_NALOG_TYPE.ShowDialog = Windows.Forms.DialogResult.OK Then
                If _frmListSER_NALOG_TYPE.CHOSED_ID > 0 Then
                    m_Nalog.VRSTA = _frmListSER_NALOG_TYPE.CHOSED_NAME
                    lblNalogType.Text = _frmListSER_NALOG_TYPE.CHOSED_NAME
                    m_Nalog.VRSTA_ID = _frmListSER_NALOG_TYPE.CHOSED_ID
                End If
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The grid appearance is only re-applied when the settings dialog returns OK.
    ''' </summary>
    Private Sub btnGridSettings_Click(sender As System.Object, e As System.EventArgs) Handles btnGridSettings.Click
        Try
            Dim _frm As New frm_SER_GRID_SETTINGS
            If _frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                SetDataGridAppearence()
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps at most one article list per form. The early Activate return only applies while the
    ''' previous instance is not yet disposed, and after the modal ShowDialog and Dispose below the
    ''' next call creates a fresh one. The list allows editing unless the grid's AllowAddNew is No.
    ''' </summary>
    Private Sub OpenArticalList(Optional ExitAfterSelect As Boolean = False, Optional iSearchFild As Integer = 3, Optional sSearchTxt As String = "", Optional iArtType As Integer = 4)
        Try
            If Not m_FRM_LIST_ARTICALS Is Nothing Then
                If Not m_FRM_LIST_ARTICALS.IsDisposed Then
                    m_FRM_LIST_ARTICALS.Activate()
                    Exit Sub
                End If
            End If
            ''4 is for services
            m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(iArtType, False, Not (grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No), -1, False, False, ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt, True, "", False, 2, False)
            m_FRM_LIST_ARTICALS.ShowDialog()
            m_FRM_LIST_ARTICALS.Dispose()
            ' When the article list reports changes, the products value list is reloaded so the
            ' grid sees new or edited articles.
            If m_FRM_LIST_ARTICALS.ISChanged Then
                LoadProductsValueList()
            End If
            ''first time to open with search and next time opening just list OPENED
            ART_LIST_SHOW_FIRST = False
            ' With a fixed add-row on top, the focus is put back into that row so the user can
            ' enter the chosen article immediately.
            If grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop Then
                Call EnterEditModeOnAddRow()
            End If

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Also reached through F3 in frm_KeyDown, which passes Nothing for both arguments.
    ''' </summary>
    Private Sub btnArticleList_Click(sender As System.Object, e As System.EventArgs) Handles btnArticleList.Click
        Try
            Call OpenArticalList(False, 3, "", 4)

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' iReportVersion starts at 0. Without the chooser setting it becomes 1, the front side. With
    ''' the chooser, a cancelled dialog leaves 0 and the third option gives 3, and neither matches a
    ''' branch, so nothing is printed. Both print branches only act in m_mode 2.
    ''' </summary>
    Private Sub btnPrintPreview_Click(sender As System.Object, e As System.EventArgs)
        Try
            Dim iReportVersion As Integer
            If G_Postavke_LOCAL.SER_ASK_ARTICAL_PRINT_ON_BACK Then

                '''''''''''''''''''Choose SERVICE PRINT/ sa grupama
                Dim _frmFormChoose As New DRATATO.frm_BASE_ChoseFORM(True)
                _frmFormChoose.StartPosition = FormStartPosition.Manual
                ' Places the chooser so that its right edge sits at the mouse pointer.
                _frmFormChoose.Location = New System.Drawing.Point(Cursor.Position.X - _frmFormChoose.Width, Cursor.Position.Y)
                _frmFormChoose.ADD_OPTION(1, "Servisna primka", 0)
                _frmFormChoose.ADD_OPTION(2, "Ispis artikala na poleđini servisne primke", 0)
                _frmFormChoose.ADD_OPTION(3, "Odustani", 0)
                If _frmFormChoose.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    iReportVersion = _frmFormChoose.OptionChosed
                Else
                    ''kraj
                End If
            Else
                iReportVersion = 1
            End If

            If iReportVersion = 1 Then


                ' SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT chooses between a preview dialog held in
                ' m_frmRep and direct printing through BASE_PrintReport. In both cases the
                ' background worker starts only if the report was built.
                If m_mode = 2 Then
                    If G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT Then
                        m_frmRep = New frm_Report
                        Dim _rptVIEV = m_frmRep.rptViewer.LocalReport
                        If m_frmRep.FIN_ISPIS_ServisnaPrimka(_rptVIEV, m_Nalog) Then
                            Call m_frmRep.ShowDialog()
                            '----------save file staff---------

                            'background
                            bwFileSave = New System.ComponentModel.BackgroundWorker
                            bwFileSave.RunWorkerAsync()

                        End If
                    Else
                        Dim _rptVIEV = New Microsoft.Reporting.WinForms.LocalReport
                        Dim _rep As New frm_Report
                        If _rep.FIN_ISPIS_ServisnaPrimka(_rptVIEV, m_Nalog) Then
                            Dim oPP As New DRATATO.BASE_PrintReport
                            oPP.PrintReport(_rptVIEV, 1, "", "")


                            '----------save file staff---------

                            'background
                            bwFileSave = New System.ComponentModel.BackgroundWorker
                            bwFileSave.RunWorkerAsync()
                        End If
                    End If
                End If


            ElseIf iReportVersion = 2 Then
                ' The back side needs the name of the responsible user. Normally that is the
                ' logged-in user. When the fiscal configuration asks for authentication on bill
                ' close, a user code is entered and checked instead, and only an active user who
                ' can log in is accepted.
                Dim sKorisnikZaduzen As String = ""
                If Not mod_Global_FIN.varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE Then
                    sKorisnikZaduzen = G_Korisnik_Logged.NAZIV
                Else
                    'ask for successful log in 
                    Try
                        ' Every failure path (cancelled input, a failed lookup, an inactive user,
                        ' a wrong code) disposes the dialogs it opened and leaves without
                        ' printing. An exception here also just exits, with no message.
                        Dim _frm_frmHELP As New DRATATO.frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
                        If _frm_frmHELP.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            'login in
                            Dim _frmGET As New DRATATO.frm_BASE_DB_Get
                            _frmGET.SetAction(123, _frm_frmHELP.CHOSED_VALUE.Trim)
                            _frmGET.ShowDialog()
                            If _frmGET.isOK Then
                                Dim _user As DRATATO.BASE_User = _frmGET.ResObj

                                If _user.CanUserLogin Then
                                    'active user'
                                    If _user.USR_IS_ACTIVE Then
                                        sKorisnikZaduzen = _user.NAZIV
                                    Else
                                        'not active user 
                                        MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        _frmGET.Dispose()
                                        _frm_frmHELP.Dispose()
                                        Exit Sub
                                    End If
                                Else
                                    MessageBox.Show("Neispravna šifra!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    _frmGET.Dispose()
                                    _frm_frmHELP.Dispose()
                                    Exit Sub
                                End If
                            Else
                                'err in login'
                                MessageBox.Show(_frmGET.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                _frmGET.Dispose()
                                _frm_frmHELP.Dispose()
                                Exit Sub
                            End If
                            _frmGET.Dispose()
                            _frm_frmHELP.Dispose()
                        Else
                            Exit Sub
                        End If
                    Catch ex As Exception
                        Exit Sub
                    End Try

                End If

                '====================================
                'opcija od kojeg reda da krene tisak BACK -strana 
                Dim j As Integer = 0
                ' Asks which item number the back side starts from; j stays 0 if the dialog is
                ' cancelled, and it is passed on to FIN_ISPIS_ServisnaPrimkaBack.
                Dim _num_curr_rowINDEX As New DRATATO.frm_HELP_NUMERIC_orig("Redni broj stavke od koje počinje ispis", 0, False, 2, False)
                If _num_curr_rowINDEX.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    j = _num_curr_rowINDEX.CHOSED_VALUE
                End If
                _num_curr_rowINDEX.Dispose()
                If m_mode = 2 Then
                    If G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT Then
                        m_frmRep = New frm_Report
                        Dim _rptVIEV = m_frmRep.rptViewer.LocalReport
                        If m_frmRep.FIN_ISPIS_ServisnaPrimkaBack(_rptVIEV, m_Nalog, j, sKorisnikZaduzen) Then
                            Call m_frmRep.ShowDialog()
                            '----------save file staff---------

                            'background
                            bwFileSave = New System.ComponentModel.BackgroundWorker
                            bwFileSave.RunWorkerAsync()

                        End If
                    Else
                        Dim _rptVIEV = New Microsoft.Reporting.WinForms.LocalReport
                        Dim _rep As New frm_Report
                        If _rep.FIN_ISPIS_ServisnaPrimkaBack(_rptVIEV, m_Nalog, j, sKorisnikZaduzen) Then
                            Dim oPP As New DRATATO.BASE_PrintReport
                            oPP.PrintReport(_rptVIEV, 1, "", "")


                            '----------save file staff---------

                            'background
                            bwFileSave = New System.ComponentModel.BackgroundWorker
                            bwFileSave.RunWorkerAsync()
                        End If
                    End If
                End If

            End If

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region "Status"
    ''' <summary>
    ''' Status is only replaced when the dialog returns OK and an ID above 0; the name and ID go to
    ''' the order and the label.
    ''' </summary>
    Private Sub btnListNalogStatus_Click(sender As System.Object, e As System.EventArgs) Handles btnListNalogStatus.Click
        Try
            Dim _frmListSER_NALOG_STATUS As New frm_SER_StatusLista(True, False, True)

            If _frmListSER_NALOG_STATUS.ShowDialog = Windows.Forms.DialogResult.OK Then
                If _frmListSER_NALOG_STATUS.CHOSED_ID > 0 Then
                    m_Nalog.STATUS = _frmListSER_NALOG_STATUS.CHOSED_NAME
                    lblNalogStatus.Text = _frmListSER_NALOG_STATUS.CHOSED_NAME
                    m_Nalog.STATUS_ID = _frmListSER_NALOG_STATUS.CHOSED_ID

                End If
            End If

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

    Private Sub txtDatePrijema_ValueChanged(sender As System.Object, e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Company details are only opened for a company ID above 0; errors are ignored.
    ''' </summary>
    Private Sub lblCompany_Click_1(sender As System.Object, e As System.EventArgs)
        Try
            If m_Nalog.COMPANY_ID > 0 Then
                Call DRATATO.mod_Functions.ShowCompanyDetail(m_Nalog.COMPANY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Contact details are only opened when a contact is set, that is, when CONTACT_ID is not the
    ''' empty Guid.
    ''' </summary>
    Private Sub lblContact_Click_1(sender As System.Object, e As System.EventArgs) Handles lblContact.Click
        Try
            If Not m_Nalog.CONTACT_ID.Equals(New Guid) Then
                Call DRATATO.mod_Functions.ShowContactDetail(m_Nalog.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the detail card of the order's assigned user; errors are shown as a message.
    ''' </summary>
    Private Sub lblUserAssigned_Click(sender As System.Object, e As System.EventArgs) Handles lblUserAssigned.Click
        Try
            Call DRATATO.mod_Functions.ShowUserDetail(m_Nalog.USR_ID_ODRADIO)
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblPonuda_Click_1(sender As System.Object, e As System.EventArgs)
        Call ShowOfferDetail(m_Nalog.OFFER_ID)
    End Sub

    Private Sub lblBill_Click(sender As System.Object, e As System.EventArgs)
        Call ShowBillDetail(m_Nalog.BILL_ID)
    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles statSER_DODJELJEN.Click

    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles statSER_NALOG_VRSTA.Click

    End Sub

    Private Sub lblNalogType_Click(sender As Object, e As EventArgs) Handles lblNalogType.Click

    End Sub

    Private Sub lblNalogStatus_Click(sender As Object, e As EventArgs) Handles lblNalogStatus.Click

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles statSER_NALOG_STATUS.Click

    End Sub

    ''' <summary>
    ''' Requires the offer-administration right. If the order already has an offer (OFFER_ID above
    ''' 0), the user is only offered to open it. Otherwise a new offer form is filled from this
    ''' order's articles, and the order is reloaded when that form reports changes, so the new
    ''' OFFER_ID shows up.
    ''' </summary>
    Private Sub btnOffer_Click(sender As Object, e As EventArgs)
        Try
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_OFFERS Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_Nalog.OFFER_ID > 0 Then
                If MessageBox.Show("Iz naloga je već kreirana ponuda " & m_Nalog.OFFER_LABEL & "!" & vbCrLf & "Želite li je otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Call ShowOfferDetail(m_Nalog.OFFER_ID)
                End If
            Else
                Dim _frm_Offer As New frm_FIN_Offer(0)
                _frm_Offer.LoadServisniNalogArticles(m_Nalog, True)
                _frm_Offer.ShowDialog()

                If _frm_Offer.ISChanged Then
                    Call RefreshData()
                End If

            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The optometry report is always shown as a preview, never printed directly. m_frmRep is
    ''' disposed after the preview closes, and also when building the report fails.
    ''' </summary>
    Private Sub btnPrintNalaz_Click(sender As Object, e As EventArgs) Handles btnPrintNalaz.Click
        Try
            ''open Optometrija print
            m_frmRep = New frm_Report
            Dim _rptVIEV = m_frmRep.rptViewer.LocalReport
            If m_frmRep.SER_ISPIS_OptometrijskiNalog(_rptVIEV, m_Nalog) Then
                Call m_frmRep.ShowDialog()
                '----------save file staff---------

                'background
                bwFileSave = New System.ComponentModel.BackgroundWorker
                bwFileSave.RunWorkerAsync()

            End If
            m_frmRep.Dispose()

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub
End Class
