' Handles the service order form's buttons, grid keyboard navigation, lookup dialogs and report
' printing, all working on the shared order object m_Nalog. The mode field m_mode drives
' behaviour: 3 makes Save insert, 1 makes Cancel reload instead of close, and 2 blocks clearing
' fields and grid tab handling while being the only mode in which printing happens. Lookup dialogs
' write each chosen value into both m_Nalog and its label, and nothing is stored until Save. Save
' runs in a fixed order: validate, copy the form into m_Nalog, insert or update, then reload
' through LoadData.
Imports System.Drawing.Printing
Imports System.Linq
Imports Microsoft.Win32
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Microsoft.Reporting.WinForms

Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v2
Imports DRATATO

Partial Public Class frm_SER_ServisniNalog_AUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True only after a successful insert or update, so a caller that opened this form can
    ''' read it afterwards to learn that data was written.
    ''' </summary>
    Public ISChanged As Boolean = False
    '--------------------------------------------------------------------DECLARE

    Private ART_LIST_SHOW_FIRST As Boolean = True
    Dim m_FileCount As Integer = 0
    '------------------ARTICLE -------------------------------------------------------------

#Region "Form properties"

#End Region

    ''' <summary>
    ''' Makes the item grid move like a spreadsheet. In OPIS every key except Tab goes to the cell
    ''' editor. Enter moves to the next row. Right and Left move one cell. Up and Down move one row,
    ''' except in NAZIV and CODE, where they are left to the editor. After each handled move the
    ''' grid re-enters edit mode, so typing continues without a click.
    ''' </summary>
    Private Sub grdStavke_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdStavke.KeyDown
        If Not grdStavke.ActiveRow Is Nothing Then
            ' The column checks below read ActiveCell.Column, so a row with no active cell is left
            ' to the grid's default handling.
            If grdStavke.ActiveCell Is Nothing Then Exit Sub

            ' Tab in OPIS fails this test and falls through to the Tab branch below, so Tab still
            ' leaves the text cell.
            If grdStavke.ActiveCell.Column.Key = "OPIS" AndAlso e.KeyCode <> Keys.Tab Then
                e.Handled = False
            ElseIf e.KeyCode = Keys.Enter Then
                e.Handled = True
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextRow)
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
            ElseIf e.KeyCode = Keys.Down Then
                If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                    e.Handled = False
                Else
                    e.Handled = True
                    grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextRow)
                    grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                End If
            ElseIf e.KeyCode = Keys.Up Then
                If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                    e.Handled = False
                Else
                    e.Handled = True
                    grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PrevRow)
                    grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                End If
            ElseIf e.KeyCode = Keys.Right Then
                e.Handled = True
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab)
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
            ElseIf e.KeyCode = Keys.Left Then
                e.Handled = True
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PrevCell)
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
            ElseIf e.KeyCode = 9 Then
                ' In mode 2 the key is not marked handled, so the grid applies its own Tab
                ' behaviour.
                If m_mode = 2 Then
                    Exit Sub
                End If

                e.Handled = True
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab)
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                Dim dr = grdStavke.ActiveCell
                ' Skips cells that cannot enter edit mode by tabbing again until one is editable,
                ' the active cell is Nothing, or NextCellByTab returns False at the end of the
                ' grid.
                Do While (Not (dr Is Nothing) AndAlso Not dr.IsInEditMode)
                    If Not grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab) Then Exit Do
                    grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                    dr = grdStavke.ActiveCell
                Loop
            End If
        End If
    End Sub

    Private Sub btnCoppy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCoppy.Click
        Try
            DuplicateNalog(m_Nalog)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' ValidateFields and SetData each abort the save by returning False, before anything is
    ''' written. SetData must come second because it copies the checked fields into m_Nalog.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If Not ValidateFields() Then Exit Sub
            If Not SetData() Then Exit Sub

            ' Mode 3 is the only case that inserts; every other mode updates the existing record.
            If m_mode = 3 Then
                m_Nalog.Insert()
            Else
                m_Nalog.Update()
            End If
            ISChanged = True

            ' Reloads the form from the saved order so that the controls show what was stored.
            LoadData(m_Nalog)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        SetMode(1)
    End Sub

    ''' <summary>
    ''' In mode 1 the edits are dropped by rebuilding the order through RefreshData and the form
    ''' stays open; in any other mode Cancel closes the form.
    ''' </summary>
    Private Sub btnCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If m_mode = 1 Then
            RefreshData()
        Else
            Me.Close()
        End If
    End Sub

#Region "Detaljni pregled dokumenta"

    ''' <summary>
    ''' Adds up TOTAL_VPC over every grid row whose DELETED flag is not set, rounds the sum to two
    ''' decimals and stores it in NALOG_VPI. Example: rows of 12.345 and 7.111 plus a deleted row of
    ''' 50 give 19.456, which is stored as 19.46.
    ''' </summary>
    Sub Recalculate_DOC()

        Try
            ' dTotal is a form field, so it is reset here to stop an earlier sum from carrying
            ' over.
            dTotal = 0

            For i = 0 To Me.grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then
                    dTotal = dTotal + (GetValue(grdStavke.Rows(i), "TOTAL_VPC"))
                End If

            Next i
            dTotal = Math.Round(dTotal, 2)
            m_Nalog.NALOG_VPI = dTotal

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub


    ''' <summary>
    ''' Builds a new SER_Nalog from the current order's ID and hands it to LoadData, which replaces
    ''' the in-memory order that the form was editing.
    ''' </summary>
    Sub RefreshData()
        Try
            LoadData(New SER_Nalog(m_Nalog.ID))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Shared by two menu items. It copies the Text of whichever control opened the context menu,
    ''' and any failure, such as a non-ToolStripMenuItem sender, is ignored without a message.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim selectedMenuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim owner As ContextMenuStrip = CType(selectedMenuItem.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(CType(owner.SourceControl, Control).Text, False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears the link shown by the label that opened the context menu, both in m_Nalog and on
    ''' screen. IDs are reset to 0 or Guid.Empty, and mode 2 leaves everything unchanged.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        If m_mode = 2 Then Exit Sub
        Dim selectedMenuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim owner As ContextMenuStrip = CType(selectedMenuItem.Owner, ContextMenuStrip)

        If owner.SourceControl.Equals(lblCompany) Then
            m_Nalog.COMPANY_ID = 0
            lblCompany.Text = ""
        ElseIf owner.SourceControl.Equals(lblContact) Then
            m_Nalog.CONTACT_ID = Guid.Empty
            lblContact.Text = ""
        ElseIf owner.SourceControl.Equals(lblPredmetServisa) Then
            ' Clearing the service subject also clears the equipment, so no equipment is left
            ' attached without its subject.
            m_Nalog.VOZILO_ID = 0
            m_Nalog.VOZILO_MOTOR_KODNA_OZNAKA = ""
            lblPredmetServisa.Text = ""

            m_Nalog.EQUIPMENT_ID = Guid.Empty
            m_Nalog.EQUIPMENT_NAME = ""
            lblOprema.Text = ""

            ' The label is swapped for the text box so that a free-text subject can be typed;
            ' SetPredmetServisaEditGUI applies the same pair of visibility settings when no
            ' vehicle is set.
            lblPredmetServisa.Visible = False
            txtPredmetServisa.Visible = True
        ElseIf owner.SourceControl.Equals(lblOprema) Then
            m_Nalog.EQUIPMENT_ID = Guid.Empty
            m_Nalog.EQUIPMENT_NAME = ""
            lblOprema.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' The chosen user is applied only when the dialog returns OK with an ID above 0; the name goes
    ''' to USER_ODRADIO and the label, the ID to USR_ID_ODRADIO.
    ''' </summary>
    Private Sub btnListUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListUsers.Click
        Try
            Dim f As New frm_BASE_UserList_1(True, True, False)
            If f.ShowDialog() = DialogResult.OK Then
                If f.CHOSED_USER_ID > 0 Then
                    m_Nalog.USER_ODRADIO = f.CHOSED_USER
                    lblUserAssigned.Text = f.CHOSED_USER
                    m_Nalog.USR_ID_ODRADIO = f.CHOSED_USER_ID
                End If
            End If
            f.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblUserResponsable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            ShowUserDetail(m_Nalog.USR_ID_ODRADIO)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as the user lookup: an OK result with an ID above 0 sets VRSTA, VRSTA_ID and
    ''' the label.
    ''' </summary>
    Private Sub btnListNalogType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListNalogType.Click
        Try

            Dim F = New frm_SER_VrstaLista_ORG(True, True)

            If F.ShowDialog() = DialogResult.OK Then
                If F.CHOSED_ID > 0 Then
                    m_Nalog.VRSTA = F.CHOSED_NAME
                    lblNalogType.Text = F.CHOSED_NAME
                    m_Nalog.VRSTA_ID = F.CHOSED_ID
                End If
            End If

            F.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnGridSettings_Click(sender As Object, e As EventArgs) Handles btnGridSettings.Click

        Try

            Dim f As New frm_SER_GRID_SETTINGS

            ' The grid layout is reapplied only when the settings dialog was confirmed.
            If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                SetDataGridAppearence()
            End If
            f.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the article list, editable only when the order has no bill (BILL_ID is 0 or less) and
    ''' the form is not in mode 2. The list form is built once and kept in m_FRM_LIST_ARTICALS;
    ''' later calls reuse it and only pass the new filter, edit flag, exit flag and article type
    ''' through SetTXT_Filter.
    ''' </summary>
    Private Sub OpenArticalList(Optional ExitAfterSelect As Boolean = False, Optional iSearchFild As Integer = 3, Optional sSearchTxt As String = "", Optional iArtType As Integer = 4)
        Try
            Dim EditMode As Boolean = True
            If m_Nalog.BILL_ID > 0 Then EditMode = False
            If m_mode = 2 Then EditMode = False

            If m_FRM_LIST_ARTICALS Is Nothing Then
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(iArtType, False, EditMode, -1, False, False, ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt, True, "", False, 2, False)
            Else
                m_FRM_LIST_ARTICALS.SetTXT_Filter(sSearchTxt, False, EditMode, ExitAfterSelect, iArtType)
            End If

            m_FRM_LIST_ARTICALS.ShowDialog()
            ' When the list reports changes, the product value list used by the grid is reloaded
            ' so that new or edited articles appear.
            If m_FRM_LIST_ARTICALS.ISChanged Then LoadProductsValueList()

            ART_LIST_SHOW_FIRST = False

            ' With a bottom add-row template, focus returns to that row in edit mode so the user
            ' can enter the next item at once.
            If grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.TemplateOnBottom Then
                EnterEditModeOnAddRow()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnArticleList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArticleList.Click
        Try

            ' The local setting chooses article type 2 instead of the default 4; the other
            ' optional arguments keep their defaults.
            If G_Postavke_LOCAL.SER_ONLY_USLUGA_ADD_IN_NALOG Then
                OpenArticalList(, , , 2)
            Else
                OpenArticalList(, , , 4)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the service receipt (option 1) or the article list for its back side (option 2). The
    ''' chooser appears only when SER_ASK_ARTICAL_PRINT_ON_BACK is set; otherwise option 1 is used.
    ''' Option 3, or closing the chooser without OK, prints nothing. Each branch prints only in mode
    ''' 2, either through a preview form or straight to the printer, and starts a new bwFileSave
    ''' worker after a successful report.
    ''' </summary>
    Private Sub btnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreviewPrimka.Click

        Try
            Dim iChosedOption As Integer

            If G_Postavke_LOCAL.SER_ASK_ARTICAL_PRINT_ON_BACK Then
                Dim f As New frm_BASE_ChoseFORM(True)
                f.StartPosition = FormStartPosition.Manual
                ' Places the chooser so that its right edge sits at the mouse pointer and its top
                ' at the pointer's height.
                f.Location = New Point(Cursor.Position.X - f.Width, Cursor.Position.Y)
                f.ADD_OPTION(1, "Servisna primka", 0)
                f.ADD_OPTION(2, "Ispis artikala na poleđini servisne primke", 0)
                f.ADD_OPTION(3, "Odustani", 0)

                If f.ShowDialog = DialogResult.OK Then
                    iChosedOption = f.OptionChosed
                    f.Dispose()
                Else
                    f.Dispose()
                    Exit Sub
                End If
            Else
                iChosedOption = 1
            End If


            If iChosedOption = 1 Then
                If m_mode = 2 Then
                    If G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT Then
                        m_frmRep = New frm_Report
                        With m_frmRep
                            ' The report is shown only when FIN_ISPIS_ServisnaPrimka returns True
                            ' after filling the viewer's LocalReport.
                            If .FIN_ISPIS_ServisnaPrimka(m_frmRep.rptViewer.LocalReport, m_Nalog) Then
                                m_frmRep.ShowDialog()
                                bwFileSave = New System.ComponentModel.BackgroundWorker
                                bwFileSave.RunWorkerAsync()
                            End If
                        End With
                    Else
                        ' Without preview, the report is filled into a standalone LocalReport and
                        ' sent to PrintReport with 1 as its second argument.
                        Dim lp As New LocalReport
                        Dim frmFPrint As New frm_Report
                        If frmFPrint.FIN_ISPIS_ServisnaPrimka(lp, m_Nalog) Then
                            Dim Prnt As New BASE_PrintReport
                            Prnt.PrintReport(lp, 1, "", "")
                            bwFileSave = New System.ComponentModel.BackgroundWorker
                            bwFileSave.RunWorkerAsync()
                        End If

                    End If
                End If
            ElseIf iChosedOption = 2 Then

                ' sJmbg receives a user's NAZIV for the back-side report. That is the logged-in
                ' user, or, when AUTENTICATE_ON_BILL_CLOSE is set, the user matched by a code
                ' typed in here.
                Dim sJmbg As String = ""
                If varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE Then
                    Try
                        Dim fSifra As New frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
                        If fSifra.ShowDialog = Windows.Forms.DialogResult.OK Then
                            Dim f2 As New DRATATO.frm_BASE_DB_Get
                            ' The trimmed entered code goes to the lookup dialog, whose result
                            ' comes back in ResObj as a BASE_User when isOK is True.
                            f2.SetAction(123, fSifra.CHOSED_VALUE.Trim)
                            fSifra.Dispose()
                            f2.ShowDialog()
                            If f2.isOK Then
                                Dim user As BASE_User = CType(f2.ResObj, BASE_User)
                                ' Each rejection (bad code, inactive user, lookup error message)
                                ' shows a notice, disposes the dialog and stops printing. Any
                                ' exception in this block also stops printing, without a message.
                                If user.CanUserLogin Then
                                    If user.USR_IS_ACTIVE Then
                                        sJmbg = user.NAZIV
                                    Else
                                        MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        f2.Dispose()
                                        Exit Sub
                                    End If
                                Else
                                    MessageBox.Show("Neispravna šifra!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    f2.Dispose()
                                    Exit Sub
                                End If
                            Else
                                MessageBox.Show(f2.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                f2.Dispose()
                                Exit Sub
                            End If
                            f2.Dispose()
                        Else
                            fSifra.Dispose()
                            Exit Sub
                        End If
                    Catch ex As Exception
                        Exit Sub
                    End Try
                Else
                    sJmbg = G_Korisnik_Logged.NAZIV
                End If

                ' If the start-line dialog is not confirmed, iLineSTart stays 0 and printing still
                ' goes ahead.
                Dim iLineSTart As Integer
                Dim F = New frm_HELP_NUMERIC_orig("Redni broj stavke od koje počinje ispis", 0, False, 2, False)
                If F.ShowDialog() = DialogResult.OK Then
                    iLineSTart = F.CHOSED_VALUE
                End If
                F.Dispose()

                ' Same preview or direct-print choice as option 1, with the start line and user
                ' name passed to FIN_ISPIS_ServisnaPrimkaBack.
                If m_mode = 2 Then
                    If G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT Then
                        m_frmRep = New frm_Report
                        With m_frmRep
                            If .FIN_ISPIS_ServisnaPrimkaBack(m_frmRep.rptViewer.LocalReport, m_Nalog, iLineSTart, sJmbg) Then
                                m_frmRep.ShowDialog()
                                bwFileSave = New System.ComponentModel.BackgroundWorker
                                bwFileSave.RunWorkerAsync()
                            End If
                        End With
                    Else
                        Dim lp As New LocalReport
                        Dim frmFPrint As New frm_Report
                        If frmFPrint.FIN_ISPIS_ServisnaPrimkaBack(lp, m_Nalog, iLineSTart, sJmbg) Then
                            Dim Prnt As New BASE_PrintReport
                            Prnt.PrintReport(lp, 1, "", "")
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
    ''' Status lookup: only an OK result with an ID above 0 changes STATUS, STATUS_ID and the label.
    ''' </summary>
    Private Sub btnListNalogStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListNalogStatus.Click
        Try

            Dim F = New frm_SER_StatusLista(True, False, True)

            If F.ShowDialog() = DialogResult.OK Then
                If F.CHOSED_ID > 0 Then
                    m_Nalog.STATUS = F.CHOSED_NAME
                    lblNalogStatus.Text = F.CHOSED_NAME
                    m_Nalog.STATUS_ID = F.CHOSED_ID
                End If
            End If

            F.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblCompany_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Try

            ' Company details open only for a positive ID, and errors are swallowed without a
            ' message.
            If m_Nalog.COMPANY_ID > 0 Then ShowCompanyDetail(m_Nalog.COMPANY_ID)

        Catch ex As Exception
        End Try

    End Sub

    Private Sub lblContact_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblContact.Click
        Try

            ' Contact details open only when a contact Guid is set; failures are ignored.
            If Not m_Nalog.CONTACT_ID.Equals(Guid.Empty) Then ShowContactDetail(m_Nalog.CONTACT_ID, 2, False)

        Catch ex As Exception
        End Try

    End Sub

    Private Sub lblUserAssigned_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUserAssigned.Click
        Try

            ShowUserDetail(m_Nalog.USR_ID_ODRADIO)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblPonuda_Click_1(sender As Object, e As EventArgs) Handles lblPonuda.Click
        ' No ID check is made here, so ShowOfferDetail receives OFFER_ID even when no offer
        ' exists.
        ShowOfferDetail(m_Nalog.OFFER_ID)
    End Sub

    Private Sub lblBill_Click(sender As Object, e As EventArgs) Handles lblBill.Click
        ' As with the offer label, BILL_ID is passed on without checking it.
        ShowBillDetail(m_Nalog.BILL_ID)
    End Sub

    ''' <summary>
    ''' InitializeComponent must run first because LoadStaticStrings and the window-state change
    ''' work on the designer's controls. The warehouse type of the configured service warehouse is
    ''' stored once in m_SKLADISTE_TIP.
    ''' </summary>
    Public Sub New()

        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()
            LoadStaticStrings()

            m_SKLADISTE_TIP = GetSkladisteTypeBySklad_ID(G_Postavke_DB.SER_SKLADISTE_ID)

            If G_Postavke_LOCAL.SER_MAXIMIZE_NALOG Then Me.WindowState = FormWindowState.Maximized

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Users without offer rights are stopped before anything opens. An existing offer can be
    ''' opened after a Yes answer. Otherwise a new offer form is preloaded with this order's
    ''' articles, and the order is rebuilt from its ID if the offer form reports a change.
    ''' </summary>
    Private Sub btnOffer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOffer.Click

        Try
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_OFFERS Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If m_Nalog.OFFER_ID > 0 Then
                Dim dRes = MessageBox.Show("Iz naloga je već kreirana ponuda " + m_Nalog.OFFER_LABEL + "!" + vbNewLine + "Želite li je otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If dRes = DialogResult.Yes Then
                    ShowOfferDetail(m_Nalog.OFFER_ID)
                End If
            Else
                Dim frmFin As New frm_FIN_Offer(0)
                frmFin.LoadServisniNalogArticles(m_Nalog, True)

                frmFin.ShowDialog()
                If frmFin.ISChanged Then RefreshData()
                frmFin.Dispose()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Prints the service order in mode 2 only, with a preview form or straight to the printer
    ''' depending on SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT.
    ''' </summary>
    Private Sub btnPrintPreviewServisniNlog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreviewServisniNlog.Click
        Try

            If m_mode = 2 Then
                If G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT Then
                    m_frmRep = New frm_Report
                    With m_frmRep
                        If .SER_ISPIS_ServisniNalog(m_frmRep.rptViewer.LocalReport, m_Nalog) Then
                            m_frmRep.ShowDialog()
                        End If
                    End With

                Else
                    Dim lp As New LocalReport
                    Dim frmFPrint As New frm_Report
                    If frmFPrint.SER_ISPIS_ServisniNalog(lp, m_Nalog) Then
                        Dim Prnt As New BASE_PrintReport
                        Prnt.PrintReport(lp, 1, "", "")
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Requires warehouse view rights. The document list is filtered to this order, and the counts
    ''' are refreshed only when that list reports a change.
    ''' </summary>
    Private Sub btnSkladisniDokumenti_Click(sender As Object, e As EventArgs) Handles btnSkladisniDokumenti.Click
        Try

            If Not G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim frmSkladDokument = New frm_RM_SO_BL_DOCUMENTI(False, Nothing, Nothing, m_Nalog, Nothing)
            frmSkladDokument.ShowDialog()
            If frmSkladDokument.ISChanged Then
                GetDocumentsCounts()
            End If
            frmSkladDokument.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnDostavljenoFacturirano_Click(sender As Object, e As EventArgs) Handles btnDostavljenoFacturirano.Click
        Try
            If Not G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The same warehouse permission gate applies; the dialog gets this order and 1 as its
            ' last argument, and nothing is refreshed afterwards.
            Dim FDI = New frm_RM_SO_BL_DOSTAVLJENO_FACTURIRANO(False, Nothing, Nothing, m_Nalog, 1)
            FDI.ShowDialog()
            FDI.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' With a linked vehicle, the subject is shown in the label and the text box is emptied and
    ''' hidden. Otherwise the text box is shown for free input. Errors are ignored.
    ''' </summary>
    Sub SetPredmetServisaEditGUI()
        Try

            If m_Nalog.VOZILO_ID > 0 Then
                txtPredmetServisa.Text = ""
                txtPredmetServisa.Visible = False
                lblPredmetServisa.Visible = True
            Else
                txtPredmetServisa.Visible = True
                lblPredmetServisa.Visible = False
            End If


        Catch ex As Exception

        End Try

    End Sub
End Class
