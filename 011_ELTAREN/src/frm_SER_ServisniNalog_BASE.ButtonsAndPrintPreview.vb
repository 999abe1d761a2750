' Runs the toolbar buttons, picker dialogs, keyboard shortcuts and printing of the service order
' form, all working on the shared m_Nalog object and the m_mode value. Each picker opens a modal
' list and, only on OK with a real selection, copies the chosen id and name into m_Nalog and into
' the matching label, so the object and the screen stay in step. Saving runs ValidateFields, then
' SetData, then Insert or Update depending on the mode, then reloads through LoadData. Key
' handling, clearing and printing check m_mode first: in mode 2 printing and F6 are allowed, while
' saving, Tab editing and clearing are not. Errors are mostly shown through
' SHOW_EXCEPTION_MESSAGE, though some handlers ignore them.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports DRATATO
Imports DRATATO.mod_Functions
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Partial Public Class frm_SER_ServisniNalog_BASE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True after every successful save. It is public so that the code that opened the form
    ''' can see the order was written.
    ''' </summary>
    Public ISChanged As Boolean = False
    Private m_FileCount As Integer = 0
    ''' <summary>
    ''' Passed to the article list each time it opens and set to False once the first opening
    ''' finishes, so only that first call passes True.
    ''' </summary>
    Private ART_LIST_SHOW_FIRST As Boolean = True
    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try
            Dim frm As New frm_BASE_CompanyList(1, True, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only a positive id counts as a selection. Changing the company also clears the
                ' contact: the label is emptied and CONTACT_ID is set to the empty Guid. This
                ' stops the order from keeping a contact left over from the earlier company.
                If frm.CHOSED_COMPANY_ID > 0 Then
                    m_Nalog.COMPANY_NAME = frm.CHOSED_COMPANY_NAME
                    lblCompany.Text = frm.CHOSED_COMPANY_NAME
                    m_Nalog.COMPANY_ID = frm.CHOSED_COMPANY_ID
                    lblContact.Text = ""
                    m_Nalog.CONTACT_ID = New Guid
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try
            ' The contact list is opened with the current company. A contact may come back with a
            ' different company, so the company fields are overwritten from the dialog as well as
            ' the contact fields.
            Dim frm As New frm_BASE_ContactList(m_Nalog.COMPANY_ID, m_Nalog.COMPANY_NAME, True)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' An empty Guid means no contact was chosen, so nothing changes.
                If Not frm.CHOSED_CONTACT_ID.Equals(New Guid) Then
                    m_Nalog.CONTACT_NAME = frm.CHOSED_CONTACT_NAME
                    lblContact.Text = frm.CHOSED_CONTACT_NAME
                    m_Nalog.CONTACT_ID = frm.CHOSED_CONTACT_ID
                    m_Nalog.COMPANY_NAME = frm.CHOSED_COMPANY_NAME
                    lblCompany.Text = frm.CHOSED_COMPANY_NAME
                    m_Nalog.COMPANY_ID = frm.CHOSED_COMPANY_ID
                    ' This optional check runs only after the selection has already been copied
                    ' into the order. Any exception inside it is ignored, so a failed check never
                    ' undoes that selection.
                    If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MAIL Or G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MOB Then
                        Try
                            Dim sMess As String = ""
                            If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MOB And frm.CHOSED_CONTACT_MOBILE = "" Then
                                sMess = "Kontakt nema unesen broj mobitela!"
                            End If
                            If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MAIL And frm.CHOSED_CONTACT_MAIL = "" Then
                                sMess &= vbCrLf & "Kontakt nema unesen e-mail!"
                            End If
                            If sMess <> "" Then
                                ' Example: if only the mail flag is on and the mail is empty,
                                ' sMess starts with a line break, which Trim removes before the
                                ' question is added. If both values are missing, the mobile line
                                ' comes first and the mail line follows on its own line.
                                sMess = sMess.Trim & vbCrLf & "Želite li unijti podatak koji nedostaje?"
                                If MessageBox.Show(sMess, "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                                    ShowContactDetail(frm.CHOSED_CONTACT_ID, 2, False)
                                End If
                            End If
                        Catch exp As Exception

                        End Try
                    End If
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Function keys reuse the button handlers with Nothing arguments. F6 (edit) works only in mode
    ''' 2. F9 and F5 (save) work in every mode except 2. Any other key goes to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F3 Then
            btnArticleList_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F6 Then
            If m_mode <> 2 Then Exit Sub
            btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then
            If m_mode = 2 Then Exit Sub
            btnSave_Click(Nothing, Nothing)
        Else
            ShowPrecaci(e)
        End If
    End Sub
    ''' <summary>
    ''' After each move the handler asks the grid to enter edit mode, so keyboard navigation always
    ''' lands in an editable state. It stops at once if there is no active row or cell.
    ''' </summary>
    Private Sub grdStavke_KeyDown(sender As Object, e As KeyEventArgs) Handles grdStavke.KeyDown
        If Me.grdStavke.ActiveRow Is Nothing Then Exit Sub
        If Me.grdStavke.ActiveCell Is Nothing Then Exit Sub
        ' In the OPIS column every key except Tab is left to the cell editor, so Enter and the
        ' arrow keys act there as they do in normal text editing.
        If Me.grdStavke.ActiveCell.Column.Key = "OPIS" Then
            If Not e.KeyCode = Keys.Tab Then
                e.Handled = False
                Exit Sub
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.grdStavke.PerformAction(UltraGridAction.BelowCell)
            Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)
        ElseIf e.KeyCode = Keys.Down Then
            ' In the NAZIV and CODE columns, Up and Down are left unhandled so that the cell's own
            ' editor receives them. In every other column they move to the row below.
            If Me.grdStavke.ActiveCell.Column.Key = "NAZIV" Or Me.grdStavke.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
                Exit Sub
            End If
            e.Handled = True
            Me.grdStavke.PerformAction(UltraGridAction.BelowCell)
            Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)
        ElseIf e.KeyCode = Keys.Up Then
            If Me.grdStavke.ActiveCell.Column.Key = "NAZIV" Or Me.grdStavke.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
                Exit Sub
            End If
            e.Handled = True
            Me.grdStavke.PerformAction(UltraGridAction.AboveCell)
            Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)
        ElseIf e.KeyCode = Keys.Right Then
            e.Handled = True
            Me.grdStavke.PerformAction(UltraGridAction.NextCellByTab)
            Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)
        ElseIf e.KeyCode = Keys.Left Then
            e.Handled = True
            Me.grdStavke.PerformAction(UltraGridAction.PrevCellByTab)
            Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)
        ElseIf e.KeyCode = Keys.Tab Then
            ' In mode 2, Tab is not intercepted and keeps its default behaviour.
            If m_mode = 2 Then Exit Sub
            e.Handled = True
            Me.grdStavke.PerformAction(UltraGridAction.NextCellByTab)
            Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)
            ' The loop keeps tabbing until a cell actually enters edit mode, or until
            ' NextCellByTab returns False at the end of the grid. Example: if the next two cells
            ' cannot be edited, the loop moves two more times before it stops.
            Dim cell As UltraGridCell = Me.grdStavke.ActiveCell
            Do While Not cell Is Nothing
                If cell.IsInEditMode Then
                    Exit Do
                Else
                    If Not Me.grdStavke.PerformAction(UltraGridAction.NextCellByTab) Then
                        Exit Do
                    End If
                End If
                Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                cell = Me.grdStavke.ActiveCell
            Loop
        End If
    End Sub
    Private Sub btnCoppy_Click(sender As Object, e As EventArgs) Handles btnCoppy.Click

        Try
            DuplicateNalog(m_Nalog)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' If either ValidateFields or SetData returns False, nothing is saved. Mode 3 inserts a new
    ''' record and every other mode updates the existing one. LoadData then redisplays the saved
    ''' object.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            If Not ValidateFields() Then Exit Sub
            If Not SetData() Then Exit Sub
            If m_mode = 3 Then
                m_Nalog.Insert()
            Else
                m_Nalog.Update()
            End If
            ISChanged = True
            LoadData(m_Nalog)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        SetMode(1)
    End Sub

    ''' <summary>
    ''' In mode 1, Cancel throws away the edits by reloading the order from its id. In any other
    ''' mode it closes the form.
    ''' </summary>
    Private Sub btnCancel_Click_1(sender As Object, e As EventArgs) Handles btnCancel.Click
        If m_mode = 1 Then
            RefreshData()
        Else
            Me.Close()
        End If

    End Sub
    Public Sub RefreshData()
        Try
            ' LoadData receives a new object built from the id, not the edited m_Nalog, so any
            ' unsaved changes made in the form are not carried over.
            LoadData(New SER_Nalog(m_Nalog.ID))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Serves both copy menu items. It copies the Text of the control that the context menu was
    ''' opened on. Passing False means the clipboard data is not kept after the application exits.
    ''' Errors are ignored.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim item_TS_Menu As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim mnu As ContextMenuStrip = item_TS_Menu.Owner
            Clipboard.SetDataObject(mnu.SourceControl.Text, False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clearing is blocked in mode 2. It resets the company id to 0 and the contact id to the empty
    ''' Guid, which are the same values the pickers and label clicks treat as "not set".
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click
        If m_mode <> 2 Then
            Dim item_TS_Menu As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim mnu As ContextMenuStrip = item_TS_Menu.Owner
            If mnu.SourceControl.Equals(lblCompany) Then
                m_Nalog.COMPANY_ID = 0
                lblCompany.Text = ""
            ElseIf mnu.SourceControl.Equals(lblContact) Then
                m_Nalog.CONTACT_ID = New Guid
                lblContact.Text = ""
            End If
        End If

    End Sub


    ''' <summary>
    ''' The chosen user also brings an organisational unit, so one selection fills both the assigned
    ''' user and the unit fields and labels.
    ''' </summary>
    Private Sub btnListUsers_Click(sender As Object, e As EventArgs) Handles btnListUsers.Click
        Try
            Dim frm As New frm_BASE_UserList_1(True, True, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_USER_ID > 0 Then
                    m_Nalog.USER_ODRADIO = frm.CHOSED_USER
                    lblUserAssigned.Text = frm.CHOSED_USER
                    m_Nalog.USR_ID_ODRADIO = frm.CHOSED_USER_ID
                    m_Nalog.OrganisationUnitID = frm.CHOSED_OU_ID
                    m_Nalog.OrganisationUnit = frm.CHOSED_OU
                    lblOrganizationUnit.Text = m_Nalog.OrganisationUnit
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblUserResponsable_Click(sender As Object, e As EventArgs)
        Try
            ShowUserDetail(m_Nalog.USR_ID_ODRADIO)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnListNalogType_Click(sender As Object, e As EventArgs) Handles btnListNalogType.Click
        Try
            Dim frm As New frm_SER_VrstaLista_ORG(True, True)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_ID > 0 Then
                    m_Nalog.VRSTA = frm.CHOSED_NAME
                    lblNalogType.Text = frm.CHOSED_NAME
                    m_Nalog.VRSTA_ID = frm.CHOSED_ID
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnGridSettings_Click(sender As Object, e As EventArgs) Handles btnGridSettings.Click
        Try
            Dim frm As New frm_SER_GRID_SETTINGS
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                SetDataGridAppearence()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Only one article list is kept. If an earlier instance still exists and is not disposed, it
    ''' is activated and the method returns. The add-row setting of the grid decides whether the
    ''' list is opened with adding allowed.
    ''' </summary>
    Private Sub OpenArticalList(Optional ByVal ExitAfterSelect As Boolean = False,
                                Optional ByVal iSearchFild As Integer = 3,
                                Optional ByVal sSearchTxt As String = "",
                                Optional ByVal iArtType As Integer = 4)
        Try
            If Not m_FRM_LIST_ARTICALS Is Nothing Then
                If Not m_FRM_LIST_ARTICALS.IsDisposed Then
                    m_FRM_LIST_ARTICALS.Activate()
                    Exit Sub
                End If
            End If

            m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(iArtType, False, grdStavke.DisplayLayout.Override.AllowAddNew <> AllowAddNew.No, -1, False, False, ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt, True, "", False, 2, False)
            m_FRM_LIST_ARTICALS.ShowDialog()
            m_FRM_LIST_ARTICALS.Dispose()
            ' Once the list closes, the product value list is reloaded if the list reports
            ' changes. If the grid has a fixed add row on top, editing starts on that row.
            If m_FRM_LIST_ARTICALS.ISChanged Then LoadProductsValueList()

            ART_LIST_SHOW_FIRST = False
            If grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop Then
                EnterEditModeOnAddRow()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub
    Private Sub btnArticleList_Click(sender As Object, e As EventArgs) Handles btnArticleList.Click
        Try
            OpenArticalList()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' First chooses between printing the front and printing the back. When the setting does not
    ''' ask, it prints the front (on_back = 1). Cancelling the chooser leaves on_back at 0, and
    ''' option 3 matches neither branch, so in both cases nothing is printed.
    ''' </summary>
    Private Sub btnPrintPreview_Click(sender As Object, e As EventArgs) Handles btnPrintPreviewPrimka.Click
        Try
            Dim on_back As Int32
            If G_Postavke_LOCAL.SER_ASK_ARTICAL_PRINT_ON_BACK Then
                Dim frm As New frm_BASE_ChoseFORM(True)
                frm.StartPosition = FormStartPosition.Manual
                ' Places the chooser so that its right edge lines up with the mouse pointer.
                frm.Location = New Point(Cursor.Position.X - frm.Width, Cursor.Position.Y)

                frm.ADD_OPTION(1, "Servisna primka", 0)
                frm.ADD_OPTION(2, "Ispis artikala na poleđini servisne primke", 0)
                frm.ADD_OPTION(3, "Odustani", 0)
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    on_back = frm.OptionChosed
                End If
            Else
                on_back = 1

            End If

            If on_back = 1 Then
                ' Printing happens only in mode 2. In any other mode the click does nothing and
                ' shows no message.
                If m_mode = 2 Then
                    ' With the preview setting on, the report is prepared in the viewer and shown
                    ' modally. Otherwise it is rendered into a separate LocalReport and printed
                    ' directly, one copy. In both cases a new bwFileSave is started only when
                    ' report preparation returns True.
                    If G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT Then
                        m_frmRep = New frm_Report
                        With m_frmRep
                            If .FIN_ISPIS_ServisnaPrimka(m_frmRep.rptViewer.LocalReport, m_Nalog) Then
                                m_frmRep.ShowDialog()
                                bwFileSave = New System.ComponentModel.BackgroundWorker
                                bwFileSave.RunWorkerAsync()
                            End If
                        End With

                    Else
                        Dim rep As New Microsoft.Reporting.WinForms.LocalReport
                        Dim frmReport As New frm_Report()
                        If frmReport.FIN_ISPIS_ServisnaPrimka(rep, m_Nalog) Then
                            Dim prnRep As New BASE_PrintReport()
                            prnRep.PrintReport(rep, 1, "", "")
                            bwFileSave = New System.ComponentModel.BackgroundWorker
                            bwFileSave.RunWorkerAsync()
                        End If
                    End If
                End If
            ElseIf on_back = 2 Then
                Dim s_Service_Name As String = ""
                ' When authentication is required, the name printed on the back comes from the
                ' user whose code is entered. Cancelling the code prompt, a failed lookup, an
                ' inactive user or a refused login each ends the method without printing.
                ' Otherwise the logged-in user's name is used.
                If VarConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE Then
                    Try
                        Dim frm As New frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
                        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                            Dim f_DB_GET As New DRATATO.frm_BASE_DB_Get
                            f_DB_GET.SetAction(123, frm.CHOSED_VALUE.Trim)
                            f_DB_GET.ShowDialog()
                            If f_DB_GET.isOK Then
                                Dim o_User As BASE_User = f_DB_GET.ResObj
                                If o_User.CanUserLogin Then
                                    If o_User.USR_IS_ACTIVE Then
                                        s_Service_Name = o_User.NAZIV
                                    Else
                                        MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        f_DB_GET.Dispose()
                                        Exit Sub
                                    End If
                                Else
                                    MessageBox.Show("Neispravna šifra!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    f_DB_GET.Dispose()
                                    Exit Sub
                                End If
                            Else
                                MessageBox.Show(f_DB_GET.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                f_DB_GET.Dispose()
                                Exit Sub
                            End If
                            f_DB_GET.Dispose()
                        Else
                            Exit Sub
                        End If
                    Catch ex As Exception
                        ' Any error during the code check cancels printing without a message.
                        Exit Sub
                    End Try
                Else
                    s_Service_Name = G_Korisnik_Logged.NAZIV
                End If

                ' Asks for the item number at which the back printout starts. If the dialog is
                ' cancelled, setID stays 0. CInt rounds a fractional value to the nearest integer.
                Dim f_setValue As New frm_HELP_NUMERIC_orig("Redni broj stavke od koje počinje ispis", 0, False, 2, False)
                Dim setID As Int32 = 0
                If f_setValue.ShowDialog = Windows.Forms.DialogResult.OK Then
                    setID = CInt(f_setValue.CHOSED_VALUE)
                End If
                f_setValue.Dispose()


                ' Uses the same two paths as the front print, preview or direct print, passing the
                ' start item and the service name to the report.
                If m_mode = 2 Then
                    If G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT Then
                        m_frmRep = New frm_Report
                        With m_frmRep
                            If .FIN_ISPIS_ServisnaPrimkaBack(m_frmRep.rptViewer.LocalReport, m_Nalog, setID, s_Service_Name) Then
                                m_frmRep.ShowDialog()
                                bwFileSave = New System.ComponentModel.BackgroundWorker
                                bwFileSave.RunWorkerAsync()
                            End If
                        End With
                    Else
                        Dim rep As New Microsoft.Reporting.WinForms.LocalReport
                        Dim frmReport As New frm_Report()
                        If frmReport.FIN_ISPIS_ServisnaPrimkaBack(rep, m_Nalog, setID, s_Service_Name) Then
                            Dim prnRep As New BASE_PrintReport()
                            prnRep.PrintReport(rep, 1, "", "")
                            bwFileSave = New System.ComponentModel.BackgroundWorker
                            bwFileSave.RunWorkerAsync()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Status picker: a positive id copies the status name and id into the order and the label.
    ''' </summary>
    Private Sub btnListNalogStatus_Click(sender As Object, e As EventArgs) Handles btnListNalogStatus.Click
        Try
            Dim frm As New frm_SER_StatusLista(True, False, True)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_ID > 0 Then
                    m_Nalog.STATUS = frm.CHOSED_NAME
                    lblNalogStatus.Text = frm.CHOSED_NAME
                    m_Nalog.STATUS_ID = frm.CHOSED_ID
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub txtDatePrijema_ValueChanged(sender As Object, e As EventArgs)
    End Sub
    ''' <summary>
    ''' Opens the company details only when a company is set. Errors are ignored.
    ''' </summary>
    Private Sub lblCompany_Click_1(sender As Object, e As EventArgs) Handles lblCompany.Click
        Try
            If m_Nalog.COMPANY_ID > 0 Then
                ShowCompanyDetail(m_Nalog.COMPANY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the contact details only when CONTACT_ID is not the empty Guid. Errors are ignored.
    ''' </summary>
    Private Sub lblContact_Click_1(sender As Object, e As EventArgs) Handles lblContact.Click
        Try
            Dim guidEmpty As New Guid
            If Not m_Nalog.CONTACT_ID.Equals(guidEmpty) Then
                ShowContactDetail(m_Nalog.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub lblUserAssigned_Click(sender As Object, e As EventArgs) Handles lblUserAssigned.Click
        Try
            ShowUserDetail(m_Nalog.USR_ID_ODRADIO)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblPonuda_Click_1(sender As Object, e As EventArgs) Handles lblPonuda.Click
        mod_Functions.ShowOfferDetail(m_Nalog.OFFER_ID)
    End Sub
    Private Sub lblBill_Click(sender As Object, e As EventArgs) Handles lblBill.Click
        mod_Functions.ShowBillDetail(m_Nalog.BILL_ID)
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
    ''' Writes minute, second and fraction timestamps to the console to time the construction steps.
    ''' Settings-based setup runs after InitializeComponent, so the controls exist before the static
    ''' strings load. The warehouse type is looked up from the configured warehouse id. DoEvents
    ''' lets pending messages run before the window is maximized.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        Console.WriteLine(Now.ToString("mm:ss.ffff") + " NEW 1 ")

        Console.WriteLine(Now.ToString("mm:ss.ffff") + " NEW 1 ")
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Console.WriteLine(Now.ToString("mm:ss.ffff") + " NEW 2 ")
        m_SKLADISTE_TIP = GetSkladisteTypeBySklad_ID(G_Postavke_DB.SER_SKLADISTE_ID)
        LoadStaticStrings()
        ' Add any initialization after the InitializeComponent() call.
        System.Windows.Forms.Application.DoEvents()
        If G_Postavke_LOCAL.SER_MAXIMIZE_NALOG Then
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    ''' <summary>
    ''' Requires the offer administration right. If an offer already exists, it only offers to open
    ''' it. Otherwise a new offer form is filled with this order's articles, and the order is
    ''' reloaded from its id if the offer form reports changes.
    ''' </summary>
    Private Sub btnOffer_Click(sender As Object, e As EventArgs)
        Try
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_OFFERS Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If m_Nalog.OFFER_ID > 0 Then
                If Windows.Forms.MessageBox.Show("Iz naloga je već kreirana ponuda " & m_Nalog.OFFER_LABEL & "!" & vbCrLf & "Želite li je otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ShowOfferDetail(m_Nalog.OFFER_ID)
                End If
            Else
                Dim frm As New frm_FIN_Offer(0)
                frm.LoadServisniNalogArticles(m_Nalog, True)

                frm.ShowDialog()
                If frm.ISChanged Then
                    RefreshData()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
