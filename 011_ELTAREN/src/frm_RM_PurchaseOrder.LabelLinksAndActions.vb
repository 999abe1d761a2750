' Handles the purchase-order form's clickable labels, lookup dialogs, keyboard navigation and
' action buttons, all working on the shared m_SellerOrder object and the m_mode state. Lookup
' dialogs write each chosen ID and name into both m_SellerOrder and the matching label, so what is
' shown and what is stored stay paired. Save, label change and goods receipt persist through
' m_SellerOrder, then set ISChanged and redisplay the order with LoadData. Print preview passes
' its report form to the bwFileSave worker, which writes the report into a folder named by the
' order ID. m_mode gates the actions: save and Tab navigation run only outside mode 2, while
' preview and label change run only in mode 2.
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Microsoft.Reporting.WinForms
Partial Public Class frm_RM_PurchaseOrder
    Inherits System.Windows.Forms.Form

#Region "LABEL HYPERLINKS"

    ''' <summary>
    ''' Shows the linked offer. The call has no Try block, so an error from ShowOfferDetail reaches
    ''' whatever raised the click event.
    ''' </summary>
    Private Sub lblPonuda_Click(sender As System.Object, e As System.EventArgs) Handles lblPonuda.Click
        ShowOfferDetail(m_SellerOrder.OFFER_ID)
    End Sub
    Private Sub lblCompany_Click(sender As System.Object, e As System.EventArgs) Handles lblCompany.Click
        Try
            ' A company ID of zero or less means no company is linked, so the click does nothing.
            ' Errors are dropped by the empty Catch.
            If m_SellerOrder.COMPANY_ID > 0 Then
                ShowCompanyDetail(m_SellerOrder.COMPANY_ID)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub lblContact_Click(sender As System.Object, e As System.EventArgs) Handles lblContact.Click
        Try
            ' Comparing with Nothing compares against the default value of CONTACT_ID's type, so a
            ' contact cleared elsewhere in this form (set to Nothing) opens no window.
            If m_SellerOrder.CONTACT_ID <> Nothing Then
                ShowContactDetail(m_SellerOrder.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub lblUserCreated_Click(sender As System.Object, e As System.EventArgs) Handles lblUserCreated.Click
        Try
            ShowUserDetail(m_SellerOrder.USR_ID_CREATED)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    Private Sub btnListComp_Click(sender As System.Object, e As System.EventArgs) Handles btnListComp.Click
        Try
            Dim chListComp As New frm_BASE_CompanyList(1, True, False)
            If chListComp.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The order changes only when the modal picker returns OK with a non-zero chosen
                ' ID.
                If chListComp.CHOSED_COMPANY_ID <> 0 Then
                    m_SellerOrder.COMPANY_NAME = chListComp.CHOSED_COMPANY_NAME
                    lblCompany.Text = chListComp.CHOSED_COMPANY_NAME
                    m_SellerOrder.COMPANY_ID = chListComp.CHOSED_COMPANY_ID
                    ' The old contact belonged to the previous company, so both the label and
                    ' CONTACT_ID are cleared. Otherwise the order could point at another company's
                    ' contact.
                    lblContact.Text = ""
                    m_SellerOrder.CONTACT_ID = Nothing
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListContacts_Click(sender As System.Object, e As System.EventArgs) Handles btnListContacts.Click
        Try
            ' The picker receives the current company ID and name. The company it returns is
            ' written back as well, so choosing a contact can switch the order to that contact's
            ' company.
            Dim chFrom As New frm_BASE_ContactList(m_SellerOrder.COMPANY_ID, m_SellerOrder.COMPANY_NAME, True)
            If chFrom.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If chFrom.CHOSED_CONTACT_ID <> Nothing Then
                    m_SellerOrder.CONTACT_NAME = chFrom.CHOSED_CONTACT_NAME
                    lblContact.Text = chFrom.CHOSED_CONTACT_NAME
                    m_SellerOrder.CONTACT_ID = chFrom.CHOSED_CONTACT_ID

                    ' The company is taken from the dialog too, which keeps company and contact
                    ' consistent even if the dialog returned a contact of a company other than the
                    ' one passed in.
                    m_SellerOrder.COMPANY_NAME = chFrom.CHOSED_COMPANY_NAME
                    lblCompany.Text = chFrom.CHOSED_COMPANY_NAME
                    m_SellerOrder.COMPANY_ID = chFrom.CHOSED_COMPANY_ID

                End If
            End If
            ' The dialog is disposed only after its CHOSED_ values have been copied out.
            chFrom.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Form-level shortcuts: Escape closes, F3 opens the article list, F6 enters edit only in mode
    ''' 2, and F9 saves only outside mode 2. Any other key goes to ShowPrecaci. The handlers are
    ''' called with Nothing arguments, which none of them read.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F3 Then
            btnArticleList_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F6 Then
            If m_mode = 2 Then btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Then
            If m_mode <> 2 Then btnSave_Click(Nothing, Nothing)
        Else
            ShowPrecaci(e)
        End If
    End Sub

    Private Sub grdStavke_KeyDown(sender As Object, e As KeyEventArgs) Handles grdStavke.KeyDown
        ' Navigation needs both an active row and an active cell. Without either, the key keeps
        ' the grid's default behaviour.
        If Me.grdStavke.ActiveRow Is Nothing Then : Exit Sub : End If
        If Me.grdStavke.ActiveCell Is Nothing Then
            Exit Sub
        End If
        ' In the OPIS column every key except Tab is left to the cell editor, so Enter and the
        ' arrow keys edit the text instead of moving between cells.
        If Me.grdStavke.ActiveCell.Column.Key = "OPIS" Then
            If Not e.KeyCode = Keys.Tab Then
                e.Handled = False
                Exit Sub
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on the DELETE column keeps the row in the grid and sets its DELETED flag.
            ' Recalculate runs straight away so the flag takes effect before focus returns to the
            ' grid.
            If Me.grdStavke.ActiveCell.Column.Key = "DELETE" Then
                Me.grdStavke.ActiveRow.Cells("DELETED").Value = True
                Recalculate()
                Me.grdStavke.Focus()
            ElseIf (Me.grdStavke.ActiveCell.Column.Key = "NAZIV" Or Me.grdStavke.ActiveCell.Column.Key = "CODE" Or Me.grdStavke.ActiveCell.Column.Key = "ART_BAR_KOD") _
                And varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS = True Then
                ' Reached for NAZIV, CODE or ART_BAR_KOD when KOLICINA_ON_ENTER_PRESS is set. The
                ' parentheses group the three column tests before And is applied. Focus moves to
                ' QUANTITY in the same row, which is put into edit mode so the amount can be typed
                ' at once.
                Me.grdStavke.Focus()
                Me.grdStavke.ActiveCell = Me.grdStavke.ActiveRow.Cells("QUANTITY")
                Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                Me.grdStavke.PerformAction(UltraGridAction.FirstCellInRow, False, False)
                Exit Sub
            Else
                ' Any other Enter moves down one row. Landing on the add row starts editing it
                ' through EnterEditModeOnAddRow, so a new item can be typed straight away.
                Me.grdStavke.PerformAction(UltraGridAction.BelowCell)
                Me.grdStavke.PerformAction(UltraGridAction.FirstCellInRow)
                If Me.grdStavke.ActiveRow.IsAddRow = True Then
                    EnterEditModeOnAddRow()
                End If
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Down Then
            ' Up and Down in NAZIV or CODE stay unhandled so the editor in those cells receives
            ' them. In other columns the key moves a row, followed by FirstCellInRow.
            If Me.grdStavke.ActiveCell.Column.Key = "NAZIV" Or Me.grdStavke.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
                Exit Sub
            Else
                e.Handled = True
                Me.grdStavke.PerformAction(UltraGridAction.BelowCell)
                Me.grdStavke.PerformAction(UltraGridAction.FirstCellInRow)
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Up Then
            ' Same rule as Down, moving up instead.
            If Me.grdStavke.ActiveCell.Column.Key = "NAZIV" Or Me.grdStavke.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
                Exit Sub
            Else
                e.Handled = True
                Me.grdStavke.PerformAction(UltraGridAction.AboveCell)
                Me.grdStavke.PerformAction(UltraGridAction.FirstCellInRow)
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Right Then
            ' Setting Handled stops the default key action, so Left and Right move between cells
            ' instead of moving the caret within a cell.
            e.Handled = True
            Me.grdStavke.PerformAction(UltraGridAction.NextCell)
            Me.grdStavke.PerformAction(UltraGridAction.FirstCellInRow)
            Exit Sub
        ElseIf e.KeyCode = Keys.Left Then
            e.Handled = True
            Me.grdStavke.PerformAction(UltraGridAction.PrevCell)
            Me.grdStavke.PerformAction(UltraGridAction.FirstCellInRow)
            Exit Sub
        ElseIf e.KeyCode = Keys.Tab Then
            ' Tab is taken over only outside mode 2; in mode 2 the grid handles it by default.
            If m_mode <> 2 Then
                e.Handled = True
                Me.grdStavke.PerformAction(UltraGridAction.NextCell)
                Me.grdStavke.PerformAction(UltraGridAction.FirstCellInRow)
                Dim ccell As UltraGridCell
                ccell = Me.grdStavke.ActiveCell
                ' Steps forward with NextCell until the active cell is in edit mode, skipping
                ' cells that do not enter it. For example, with two such cells after the current
                ' one, NextCell runs twice more. The loop stops early when there is no active cell
                ' or NextCell returns False.
                While ccell IsNot Nothing AndAlso ccell.IsInEditMode = False
                    If Me.grdStavke.PerformAction(UltraGridAction.NextCell) = False Then
                        Exit While
                    End If
                    Me.grdStavke.PerformAction(UltraGridAction.FirstCellInRow)
                    ccell = Me.grdStavke.ActiveCell
                End While
                Exit Sub
            End If
        End If
    End Sub

    Private Sub bwFileSave_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwFileSave.DoWork
        ' The print previews pass their report form. The mail buttons pass nothing and save
        ' m_frmRep, as before.
        Dim oRep As frm_Report = If(TryCast(e.Argument, frm_Report), m_frmRep)
        ' Nothing is written when the configured base folder is missing. The order's folder is
        ' created only beneath an existing base.
        Try
            ' Runs on a worker thread and uses the report form it was given.
            If IO.Directory.Exists(G_Postavke_DB.FIN_SO_DOC_PATH) Then
                Dim sPath As String
                ' Each order gets a subfolder named by its ID; for example, order 1375 is saved
                ' under FIN_SO_DOC_PATH/1375. CreateDirectory does nothing when the folder already
                ' exists.
                sPath = G_Postavke_DB.FIN_SO_DOC_PATH & "/" & m_SellerOrder.ID.ToString
                IO.Directory.CreateDirectory(sPath)
                If True Then
                    Dim basePrints As New BASE_PrintReport()
                    ' Reads LocalReport from the report form, which is why that form must stay
                    ' undisposed while the worker runs.
                    basePrints.Save(oRep.rptViewer.LocalReport, 1, sPath, False)
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        Finally
            ' A preview's own form goes back to the UI thread, which releases it when the worker
            ' completes.
            e.Result = e.Argument
        End Try
    End Sub

#Region "ACTIONS"

    ''' <summary>
    ''' Reloads the order's articles through LoadSellerOrderArticles, but only for users with
    ''' USR_CAN_ADMINISTRATE_SO; other users get an information message.
    ''' </summary>
    Private Sub btnCoppy_Click(sender As System.Object, e As System.EventArgs) Handles btnCoppy.Click
        Try
            If (Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_SO) Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                LoadSellerOrderArticles(m_SellerOrder)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Save sequence: Check_DOC_MV_Type runs first, and ValidateFields gates the rest. SetData
    ''' copies the form into m_SellerOrder, then mode 3 inserts a new record and any other mode
    ''' updates. ISChanged is set, and LoadData redisplays the stored order.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try
            Check_DOC_MV_Type()
            If ValidateFields() Then
                SetData()
                If m_mode = 3 Then
                    m_SellerOrder.Insert()
                Else
                    m_SellerOrder.Update()
                End If
                ISChanged = True
                LoadData(m_SellerOrder)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Edit needs USR_CAN_ADMINISTRATE_SO. SetMode(1) puts the form into the mode that btnCancel
    ''' treats as editing.
    ''' </summary>
    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        If (Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_SO) Then
            MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            SetMode(1)
        End If
    End Sub

    Private Sub btnCancel_Click_1(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        ' In mode 1, cancel drops unsaved edits by reloading the order. In any other mode it
        ' closes the form.
        If m_mode = 1 Then
            RefreshData()
        Else
            Close()
        End If
    End Sub

    Public Sub RefreshData()
        Try
            ' Builds a new FIN_SellerOrder from the current ID instead of reusing m_SellerOrder,
            ' so changes held only in memory are discarded.
            LoadData(New FIN_SellerOrder(m_SellerOrder.ID))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "MENUS"
    ''' <summary>
    ''' Shared by two Copy menu items. The clicked item's owning ContextMenuStrip gives the control
    ''' the menu was opened on, and that control's Text goes to the clipboard. Any error, such as a
    ''' missing SourceControl, is ignored.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim P_Control As System.Windows.Forms.ToolStripMenuItem
            Dim P_ContStrip As System.Windows.Forms.ContextMenuStrip

            P_Control = CType(sender, System.Windows.Forms.ToolStripMenuItem)
            P_ContStrip = CType(P_Control.Owner, System.Windows.Forms.ContextMenuStrip)
            Clipboard.SetDataObject(P_ContStrip.SourceControl.Text)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PonistiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        ' Clearing links is blocked in mode 2.
        If m_mode = 2 Then Exit Sub
        Dim P_Control As System.Windows.Forms.ToolStripMenuItem
        Dim P_ContStrip As System.Windows.Forms.ContextMenuStrip

        P_Control = CType(sender, System.Windows.Forms.ToolStripMenuItem)
        P_ContStrip = CType(P_Control.Owner, System.Windows.Forms.ContextMenuStrip)

        ' Clearing the company also clears the contact, because the contact depends on the
        ' company. Clearing only the contact leaves the company as it is.
        If P_ContStrip.SourceControl.Equals(lblCompany) Then
            ' Assigning Nothing gives the type's default value, which the company checks elsewhere
            ' in this form (greater than zero) treat as no company.
            m_SellerOrder.COMPANY_ID = Nothing
            m_SellerOrder.COMPANY_NAME = ""
            lblCompany.Text = ""
            m_SellerOrder.CONTACT_ID = Nothing
            lblContact.Text = ""
        ElseIf P_ContStrip.SourceControl.Equals(lblContact) Then
            m_SellerOrder.CONTACT_ID = Nothing
            lblContact.Text = ""
        End If

    End Sub
#End Region

#Region "FIND"

    Private Sub btnListUsers_Click(sender As System.Object, e As System.EventArgs) Handles btnListUsers.Click
        Try
            Dim chListUsr As New frm_BASE_UserList_1(True, True, False)
            If chListUsr.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only an ID above zero changes the order. The user's name goes to the order and
                ' the label, and the ID goes to USR_ID_RESPONSABLE.
                If chListUsr.CHOSED_USER_ID > 0 Then
                    m_SellerOrder.USER_RESPONSABLE = chListUsr.CHOSED_USER
                    lblUserResponsable.Text = chListUsr.CHOSED_USER
                    m_SellerOrder.USR_ID_RESPONSABLE = chListUsr.CHOSED_USER_ID
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub lblUserResponsable_Click(sender As System.Object, e As System.EventArgs) Handles lblUserResponsable.Click
        Try
            ShowUserDetail(m_SellerOrder.USR_ID_RESPONSABLE)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnListStatusi_Click(sender As System.Object, e As System.EventArgs) Handles btnListStatusi.Click
        Try
            Dim frmLista As New frm_FIN_SellerOrderStatusLista(True, True)
            If frmLista.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The selection is read from the list's grid ActiveRow after the dialog closes:
                ' SOS_NAZIV for display and SOS_ID for the order. With no active row, the status
                ' is left unchanged.
                If Not frmLista.grdItems.ActiveRow Is Nothing Then
                    lblStatus.Text = GetValue(frmLista.grdItems.ActiveRow, "SOS_NAZIV")
                    m_SellerOrder.STATUS_ID = GetValue(frmLista.grdItems.ActiveRow, "SOS_ID")
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "OPTIONS"
    Private Sub btnGridSettings_Click(sender As System.Object, e As System.EventArgs) Handles btnGridSettings.Click
        Try
            Dim frmS As New frm_GRID_SETTINGS(False)
            If frmS.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The grid appearance is reapplied after OK, so new settings show without
                ' reopening the form.
                SetDataGridAppearence()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

#End Region


    ''' <summary>
    ''' The article list form is created once and cached in m_FRM_LIST_ARTICALS. Later calls only
    ''' refresh its filter with SetTXT_Filter, so its state carries over between openings. Adding
    ''' from the list is allowed exactly when the item grid allows new rows.
    ''' </summary>
    Private Sub OpenArticalList(Optional ExitAfterSelect As Boolean = False, Optional iSearchFild As Integer = 3, Optional sSearchTxt As String = "", Optional iArtType As Integer = 4)
        Try
            Dim i_stavkaType As Integer = 7

            If m_FRM_LIST_ARTICALS Is Nothing Then
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(i_stavkaType, False, Not Me.grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No _
                                                              , -1, False, False, ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt, True, "", False, 2, False)
            Else
                m_FRM_LIST_ARTICALS.SetTXT_Filter(sSearchTxt, False, Not Me.grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No, ExitAfterSelect, i_stavkaType)
            End If
            m_FRM_LIST_ARTICALS.ShowDialog()

            ' When the list reports changed articles, the product value list is reloaded so the
            ' grid works with current data.
            If m_FRM_LIST_ARTICALS.ISChanged Then
                LoadProductsValueList()
            End If
            ' ART_LIST_SHOW_FIRST reaches only the first construction and is cleared after every
            ' opening.
            ART_LIST_SHOW_FIRST = False

            ' With a fixed add row on top, editing resumes in that row once the list closes.
            If Me.grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop Then
                EnterEditModeOnAddRow()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region "WORKFLOW"

    Private Sub btnArticleList_Click(sender As System.Object, e As System.EventArgs) Handles btnArticleList.Click
        Try
            OpenArticalList()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPrintPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPrintPreviewOrder.Click
        Try
            ' Preview and the file save that follows run only in mode 2.
            If m_mode = 2 Then
                ' The previous preview's form is released here unless its save still runs; then
                ' the save's completion releases it.
                If m_frmRep IsNot Nothing AndAlso Not bwFileSave.IsBusy Then m_frmRep.Dispose()
                m_frmRep = New frm_Report
                ' If the report cannot be filled, the form is disposed without being shown.
                ' Otherwise the modal preview is shown first, and the same form is then saved in
                ' the background.
                If m_frmRep.FIN_ISPIS_ProdajniNalog(m_frmRep.rptViewer.LocalReport, m_SellerOrder, False) Then
                    m_frmRep.ShowDialog()
                    ' A new BackgroundWorker is created for each run. Assigning it to the
                    ' WithEvents field moves the Handles-bound DoWork handler onto the new
                    ' instance.
                    bwFileSave = New System.ComponentModel.BackgroundWorker()
                    bwFileSave.RunWorkerAsync(m_frmRep)
                Else
                    m_frmRep.Dispose()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSkladisniDokumenti_Click(sender As System.Object, e As System.EventArgs) Handles btnSkladisniDokumenti.Click
        Try
            ' Warehouse documents need USR_CAN_VIEW_WAREHOUSE_MODUL; the dialog is disposed after
            ' it closes.
            If (Not G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL) Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frmD As New frm_RM_SO_BL_DOCUMENTI(False, m_SellerOrder, Nothing, Nothing, Nothing)
            frmD.ShowDialog()
            frmD.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDostavljenoFacturirano_Click(sender As System.Object, e As System.EventArgs)
        Try
            If (Not G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL) Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frmDF As New frm_RM_SO_BL_DOSTAVLJENO_FACTURIRANO(False, m_SellerOrder, Nothing, Nothing, 1)
            frmDF.ShowDialog()
            frmDF.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False only when the goods module is licensed, the order's status is final, and the
    ''' customer balance query for this order returns a row with ODSTUPANJE above zero. In every
    ''' other case, including a failed query or an exception, it returns True.
    ''' </summary>
    Private Function CAN_CLOSE_SO() As Boolean
        CAN_CLOSE_SO = True
        Try
            If G_LicenceStruct.IS_Robno_Registered Then
                Dim STATUS As New FIN_SO_Status(m_SellerOrder.STATUS_ID)
                If STATUS.IS_FINAL = True Then
                    Using ofrmGet As New frm_BASE_DB_Get
                        Dim oFilter As New BASE_FILTER
                        oFilter.SO_ID = m_SellerOrder.ID
                        ' SetAction is called before ShowDialog, and isOK and ResObj are read
                        ' after the modal dialog closes. Using disposes it on every path,
                        ' including the early Exit Function.
                        ofrmGet.SetAction(DB_ActionEnum.FIN_GET_KUPAC_SALDO_By_SO, oFilter)
                        ofrmGet.ShowDialog()
                        If ofrmGet.isOK Then
                            Dim oObj As DataTable = ofrmGet.ResObj
                            Dim i As Integer
                            ' Example: rows with ODSTUPANJE 0, 0 and 12.5 stop at the third row
                            ' and return False, while all zeros return True.
                            For i = 0 To oObj.Rows.Count - 1
                                If GetValue(oObj.Rows(i), "ODSTUPANJE") > 0 Then
                                    CAN_CLOSE_SO = False
                                    Exit Function
                                End If
                            Next
                        Else
                            MessageBox.Show(ofrmGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End Using
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function

#End Region

#Region "EDIT FIELDS"

    Private Sub lblSO_LABELA_Click(sender As System.Object, e As System.EventArgs) Handles lblSO_LABELA.Click
        Try
            ' The order number can change only when FIN_SO_LABEL_CHANGE is on and the form is in
            ' mode 2. The new SO_LABELA is saved with UpdateLabel, not with the Update call used
            ' by Save.
            If G_Postavke_DB.FIN_SO_LABEL_CHANGE = True And m_mode = 2 Then
                Dim f As New frm_HELP_EditTxt_ORIG(m_SellerOrder.SO_LABELA, False, "Izmjena broja prodajnog naloga", 500, False, True, False)
                If f.ShowDialog = DialogResult.OK Then
                    m_SellerOrder.SO_LABELA = f.CHOSED_VALUE
                    m_SellerOrder.UpdateLabel()
                    ISChanged = True
                    LoadData(m_SellerOrder)
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    Private Sub btnArtInOut_Click(sender As System.Object, e As System.EventArgs) Handles btnPrimka.Click
        Try
            ' Without the licensed goods module the receipt is refused with a message.
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' der is Object so both receipt form types can share the calls below through late
            ' binding. LoadSO_Articles, ShowDialog, m_DODUMENT and Dispose are resolved at run
            ' time, so both forms must expose them.
            Dim der As Object
            If G_Postavke_LOCAL.RM_PRIMKA_VALUTNA And m_SellerOrder.COMPANY_ID > 0 Then
                Dim oComp As New BASE_Company(m_SellerOrder.COMPANY_ID)
                ' An empty country code or "HR" counts as domestic and uses frm_RM_PRIMKA_ORIG;
                ' any other code uses frm_RM_PRIMKA_VALUTA. With RM_PRIMKA_VALUTNA off or no
                ' company linked, ORIG is used.
                Dim iIsDomestic As Boolean = oComp.ADDRES_COUNTRY_SIFRA = "" Or oComp.ADDRES_COUNTRY_SIFRA = "HR"
                If iIsDomestic Then
                    der = New frm_RM_PRIMKA_ORIG
                Else
                    der = New frm_RM_PRIMKA_VALUTA
                End If
            Else
                der = New frm_RM_PRIMKA_ORIG
            End If
            der.LoadSO_Articles(m_SellerOrder)
            der.ShowDialog()
            ' When STATUS_ID_ND is configured and the receipt has a document header ID above zero,
            ' the order moves to that status. The status is saved with UpdateStatus and the form
            ' reloads. A receipt with no header leaves the status unchanged.
            If G_RM_POSTAVKE.STATUS_ID_ND > 0 Then
                If der.m_DODUMENT.DOC_ZAGLAVLJE_ID > 0 Then
                    m_SellerOrder.STATUS_ID = G_RM_POSTAVKE.STATUS_ID_ND
                    m_SellerOrder.UpdateStatus()
                    ISChanged = True
                    LoadData(m_SellerOrder)
                End If
            End If
            der.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
