' Partial form logic for a seller order held in m_SellerOrder: keyboard navigation in the item
' grid, the save, edit and cancel toolbar, and buttons that open related dialogs. The form's state
' is shared across handlers: m_mode gates what the handlers allow, and m_SellerOrder is what every
' dialog receives and what LoadData redraws. The public ISChanged flag records that the order or
' its documents changed. Saving runs Check_DOC_MV_Type, ValidateFields, SetData, then Insert or
' Update depending on the mode, then reloads the form. Most other buttons follow one pattern:
' check licence, permission or mode, build a dialog, ShowDialog, react to its ISChanged (refresh
' the form or the document counts), then Dispose.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.Mod_Language_BILL_Dokument
Imports System.ComponentModel
Imports System.ComponentModel.BackgroundWorker
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Partial Public Class frm_FIN_SellerOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public flag, set to True only after a successful save, a label change, a bill change, or a
    ''' bill created from delivered goods; this file never resets it.
    ''' </summary>
    Public ISChanged As Boolean = False
    Private m_FORM_LOADED As Boolean = False
    ''' <summary>
    ''' Passed to the article list constructor only when that list is first created; OpenArticalList
    ''' sets it to False after the first opening.
    ''' </summary>
    Private ART_LIST_SHOW_FIRST As Boolean = True
    Private m_FileCount As Integer = 0

    Private FILTER_ACTIVE As Boolean = False

#Region "GRID"
    ''' <summary>
    ''' Replaces the grid's default key handling so Enter, the arrow keys and Tab move between cells
    ''' and reopen edit mode in the target cell.
    ''' </summary>
    Private Sub grdStavke_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdStavke.KeyDown
        ' Keys do nothing here without an active row and cell, so the grid processes them
        ' normally.
        If Not grdStavke.ActiveRow Is Nothing Then
            If grdStavke.ActiveCell Is Nothing Then Exit Sub

            ' In the OPIS column every key except Tab is left to the grid (Handled = False), so
            ' Enter and the arrows act inside that cell rather than moving away.
            If grdStavke.ActiveCell.Column.Key = "OPIS" Then
                If Not e.KeyCode = Keys.Tab Then
                    e.Handled = False
                    Exit Sub
                End If
            End If
            If e.KeyCode = Keys.Enter Then
                e.Handled = True

                ' Enter on the DELETE column does not move; it flags the row through its DELETED
                ' cell and recalculates the totals at once.
                If grdStavke.ActiveCell.Column.Key = "DELETE" Then
                    grdStavke.ActiveRow.Cells("DELETED").Value = True
                    Call Recalculate()
                    grdStavke.Focus()
                Else
                    ' Enter on NAZIV, CODE or ART_BAR_KOD jumps across to QUANTITY on the same row
                    ' only when KOLICINA_ON_ENTER_PRESS is on; otherwise Enter moves one row down
                    ' like the Down key.
                    If (grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Or grdStavke.ActiveCell.Column.Key = "ART_BAR_KOD") And varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS Then
                        grdStavke.Focus()
                        grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                        ' Leaving and re-entering edit mode makes the newly activated QUANTITY
                        ' cell open its editor, instead of staying in the state left by the
                        ' previous cell.
                        grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
                        grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                    Else
                        grdStavke.PerformAction(UltraGridAction.BelowCell)
                        grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                        ' If the move down landed on the add row, EnterEditModeOnAddRow takes over
                        ' opening it for input.
                        If grdStavke.ActiveRow.IsAddRow Then EnterEditModeOnAddRow()
                    End If
                End If
            ElseIf e.KeyCode = Keys.Down Then
                ' Up and Down in NAZIV or CODE are left unhandled so the grid's own behaviour
                ' applies there; in other columns they move one row and reopen edit mode.
                If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                    e.Handled = False
                    Exit Sub
                End If
                e.Handled = True
                grdStavke.PerformAction(UltraGridAction.BelowCell)
                grdStavke.PerformAction(UltraGridAction.EnterEditMode)
            ElseIf e.KeyCode = Keys.Up Then
                If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                    e.Handled = False
                    Exit Sub
                End If
                e.Handled = True
                grdStavke.PerformAction(UltraGridAction.AboveCell)
                grdStavke.PerformAction(UltraGridAction.EnterEditMode)
            ElseIf e.KeyCode = Keys.Right Then
                ' Right and Left follow tab order (next or previous cell, wrapping across rows)
                ' rather than moving the caret inside the text.
                e.Handled = True
                grdStavke.PerformAction(UltraGridAction.NextCellByTab)
                grdStavke.PerformAction(UltraGridAction.EnterEditMode)

            ElseIf e.KeyCode = Keys.Left Then
                e.Handled = True
                grdStavke.PerformAction(UltraGridAction.PrevCellByTab)
                grdStavke.PerformAction(UltraGridAction.EnterEditMode)
            ElseIf e.KeyCode = Keys.Tab Then
                ' In mode 2 Tab is left to the grid, so the editing-oriented skipping below does
                ' not run.
                If Me.m_mode = 2 Then Exit Sub
                e.Handled = True
                grdStavke.PerformAction(UltraGridAction.NextCellByTab)
                grdStavke.PerformAction(UltraGridAction.EnterEditMode)

                ' After one tab step, keep stepping while the landed cell will not enter edit
                ' mode. For example, from QUANTITY with two non-editable cells next, the loop runs
                ' twice and stops on the third cell. It also stops when NextCellByTab returns
                ' False or no cell is active.
                Dim CELL = grdStavke.ActiveCell

                While Not CELL Is Nothing AndAlso Not CELL.IsInEditMode
                    If Not grdStavke.PerformAction(UltraGridAction.NextCellByTab) Then Exit While
                    grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                    CELL = grdStavke.ActiveCell
                End While


            End If
        End If
    End Sub
#End Region

#Region "EVENTS"

    ''' <summary>
    ''' Saves the report currently loaded in m_frmRep to the FIN_OFFER_PATH folder through
    ''' BASE_PrintReport. It needs m_frmRep to be built first, as btnPrintPreview_Click does. Errors
    ''' are shown as a message rather than passed to the worker's completion.
    ''' </summary>
    Private Sub bwFileSave_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwFileSave.DoWork
        Try

            Dim BPX As New BASE_PrintReport
            BPX.Save(m_frmRep.rptViewer.LocalReport, 1, G_Postavke_DB.FIN_OFFER_PATH, False)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "1.SAVE_DOCUMENT"
    ''' <summary>
    ''' Save path: the document movement type is checked first, then nothing is written unless
    ''' ValidateFields returns True. SetData runs before the Insert or Update call. Afterwards
    ''' LoadData redraws the form from the same m_SellerOrder object.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try
            'CHECK INOVOICE_MV_TYPE
            Check_DOC_MV_Type()

            If ValidateFields() = True Then
                SetData()

                ' Mode 3 inserts a new order; every other mode updates the existing one.
                If Me.m_mode = 3 Then
                    Call Me.m_SellerOrder.Insert()
                Else
                    Call Me.m_SellerOrder.Update()
                End If
                ' Reached only if Insert or Update returned without an exception; a failure jumps
                ' to the message box and leaves ISChanged and the form as they were.
                ISChanged = True
                LoadData(m_SellerOrder)

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#Region "CLOSE_FORM"
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

#Region "EDIT_DOCUMENT"
    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        ' Editing stops here when CanEdit_SO rejects the order. Otherwise the company's price list
        ' table and rabat are set up from the order's COMPANY_ID before the form switches to mode
        ' 1.
        If Not CanEdit_SO(m_SellerOrder) Then Exit Sub

        SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_SellerOrder.COMPANY_ID, 0)

        SetMode(1, Nothing)
    End Sub
#End Region

#Region "CANCEL_ACTION"
    Private Sub btnCancel_Click_1(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        ' In mode 1, Cancel discards edits by reloading the order from the database; in any other
        ' mode it closes the form.
        If Me.m_mode = 1 Then
            RefreshData()
        Else
            Me.Close()
        End If
    End Sub

    Sub RefreshData()
        Try

            ' A fresh FIN_SellerOrder is built from the current ID, so unsaved changes held in
            ' m_SellerOrder are dropped. Errors are shown and swallowed, so callers carry on after
            ' a failed reload.
            LoadData(New FIN_SellerOrder(m_SellerOrder.ID))

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnAvans_Click(sender As Object, e As EventArgs) Handles btnAvans.Click
        Try
            ' A new advance (predujam) bill for the saved order, as the Akcije menu's "Novi predujam".
            If m_mode <> 2 Then Exit Sub
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If Not G_LicenceStruct.IS_Prodaja_Registered And Not G_LicenceStruct.IS_Maloprodaja_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frmAvans As New frm_FIN_Avans
            frmAvans.SetMode(3)
            frmAvans.LoadSellerOrderData(m_SellerOrder)
            frmAvans.ShowDialog()
            ' The order is reloaded only when the advance form reports a change; its flag is read
            ' before the form is disposed.
            If frmAvans.ISChanged Then RefreshData()
            frmAvans.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#Region "CONTECT_MENI COPY PASTE CANCEL"
    ''' <summary>
    ''' Copies the text of whichever control opened the context menu to the clipboard. Both menu
    ''' items share this handler, and any exception is ignored without a message.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim mnuMenuItem As System.Windows.Forms.ToolStripMenuItem
            Dim mnuContextMenu As System.Windows.Forms.ContextMenuStrip
            'First we'll convert the "sender" object to
            'a System.Windows.Forms.ToolStripMenuItem object.
            mnuMenuItem = CType(sender, System.Windows.Forms.ToolStripMenuItem)
            'Now we'll convert its parent menu object
            'to a System.Windows.Forms.ContextMenuStrip object.
            mnuContextMenu = CType(mnuMenuItem.Owner, System.Windows.Forms.ContextMenuStrip)
            'Finally we'll put the source control's text
            'on the clipboard.
            System.Windows.Forms.Clipboard.SetDataObject(mnuContextMenu.SourceControl.Text, False)
        Catch ex As Exception

        End Try

    End Sub
    Private Sub PonistiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        ' Clearing a field from the context menu is refused in mode 2.
        If m_mode = 2 Then Exit Sub

        Dim mnuMenuItem As ToolStripMenuItem
        Dim mnuContextMenu As ContextMenuStrip
        'First we'll convert the "sender" object to
        'a System.Windows.Forms.ToolStripMenuItem object.
        mnuMenuItem = CType(sender, ToolStripMenuItem)
        'Now we'll convert its parent menu object
        'to a System.Windows.Forms.ContextMenuStrip object.
        mnuContextMenu = CType(mnuMenuItem.Owner, ContextMenuStrip)

        ' Clearing the company also drops the company rabat and price list table, then reruns
        ' Check_DOC_MV_Type for an order with no company (COMPANY_ID 0).
        If mnuContextMenu.SourceControl.Equals(lblCompany) Then
            m_SellerOrder.COMPANY_ID = 0
            m_COMPANY_RABAT = 0
            m_dt_CompanyCjenik = Nothing
            lblCompany.Text = ""
            Call Check_DOC_MV_Type()
        ElseIf mnuContextMenu.SourceControl.Equals(lblContact) Then
            ' The contact is cleared with Guid.Empty because CONTACT_ID is a Guid, unlike the
            ' integer company and profit centre IDs that reset to 0.
            m_SellerOrder.CONTACT_ID = Guid.Empty
            lblContact.Text = ""
        ElseIf mnuContextMenu.SourceControl.Equals(lblSNV_PROF_CENT) Then
            m_SellerOrder.PROFITNI_CENTAR_ID = 0
            lblSNV_PROF_CENT.Text = ""
        End If


    End Sub
#End Region

#Region "LISTA_USERA"
    Private Sub btnListUsers_Click(sender As System.Object, e As System.EventArgs) Handles btnListUsers.Click
        Try
            Dim frm = New frm_BASE_UserList_1(True, True, False)
            ' A selection is applied only on OK with a CHOSED_USER_ID above 0. Name and ID are
            ' written together so the label and the order stay consistent.
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_USER_ID > 0 Then
                    m_SellerOrder.USER_RESPONSABLE = frm.CHOSED_USER
                    lblUserResponsable.Text = frm.CHOSED_USER
                    m_SellerOrder.USR_ID_RESPONSABLE = frm.CHOSED_USER_ID
                End If

            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblUserResponsable_Click(sender As System.Object, e As System.EventArgs) Handles lblUserResponsable.Click
        Try
            ' Shows details for whatever USR_ID_RESPONSABLE the order currently holds, including
            ' one picked but not yet saved.
            ShowUserDetail(m_SellerOrder.USR_ID_RESPONSABLE)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#Region "DOC_STATUSI"
    Private Sub btnListStatusi_Click(sender As System.Object, e As System.EventArgs) Handles btnListStatusi.Click
        Try
            Dim frm = New frm_FIN_SellerOrderStatusLista(True, True)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The status comes from the list dialog's active row (SOS_NAZIV for the label,
                ' SOS_ID for the order). With no active row, the status stays unchanged even after
                ' OK.
                If Not frm.grdItems.ActiveRow Is Nothing Then
                    lblStatus.Text = GetValue(frm.grdItems.ActiveRow, "SOS_NAZIV")
                    m_SellerOrder.STATUS_ID = GetValue(frm.grdItems.ActiveRow, "SOS_ID")
                End If

            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#Region "BILLS"
    Private Sub btnRacuni_Click(sender As System.Object, e As System.EventArgs) Handles btnRacuni.Click
        Try
            ' The bill list needs the right to view all bills; without it the user gets a message
            ' and nothing opens.
            If Not G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm = New frm_FIN_BillList(False, m_SellerOrder, Nothing, Nothing, Nothing)

            ' The bill list constructor can already add a bill for this order. In that case its
            ' dialog is not shown: the form either closes (auto print and close setting) or
            ' reloads the order.
            If frm.m_IS_BILL_ADDED Then
                If G_Postavke_LOCAL.NALOG_AUTO_PRINT_AND_CLOSE Then
                    btnClose_Click(Nothing, Nothing)
                Else
                    LoadData(m_SellerOrder)
                End If
            Else
                frm.ShowDialog()
            End If
            ' Bill changes refresh the document counters and also mark this form as changed.
            If frm.ISChanged Then
                GetDocumentsCounts()
                ISChanged = True
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region


#Region "GRID_SETTINGS"

    Private Sub btnGridSettings_Click(sender As System.Object, e As System.EventArgs) Handles btnGridSettings.Click
        Try
            Dim frm = New frm_GRID_SETTINGS(False)
            ' Grid appearance is reapplied only when the settings dialog returns OK.
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                SetDataGridAppearence()
            End If
            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#Region "ARTICLE_LIST"
    ''' <summary>
    ''' One article list form is kept in m_FRM_LIST_ARTICALS and reused. It is constructed on the
    ''' first call; later calls only pass the new search text and flags through SetTXT_Filter. The
    ''' material type sent is always 4. Adding from the list is allowed exactly when the item grid
    ''' allows new rows.
    ''' </summary>
    Private Sub OpenArticalList(Optional ExitAfterSelect As Boolean = False, Optional iSearchFild As Integer = 3, Optional sSearchTxt As String = "", Optional iArtType As Integer = 4)
        Try
            Dim iMAT_TYP_ID = 4

            If m_FRM_LIST_ARTICALS Is Nothing Then
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(iMAT_TYP_ID, False, Not (grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No), _
                -1, False, False, ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt, True, "", True, 2, False)
            Else
                m_FRM_LIST_ARTICALS.SetTXT_Filter(sSearchTxt, False, Not (grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No), ExitAfterSelect, iMAT_TYP_ID)
            End If
            m_FRM_LIST_ARTICALS.ShowDialog()

            ' The product value list is rebuilt only when the article list reports that articles
            ' changed.
            If m_FRM_LIST_ARTICALS.ISChanged Then
                LoadProductsValueList()
            End If

            ART_LIST_SHOW_FIRST = False
            ' With a fixed add row on top, focus returns to that row's editor so the next article
            ' can be entered straight away.
            If grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop Then EnterEditModeOnAddRow()


        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnArticleList_Click(sender As System.Object, e As System.EventArgs) Handles btnArticleList.Click
        Try

            OpenArticalList()

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#Region "PRINT_PREVIEW"
    Private Sub btnPrintPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPrintPreview.Click
        Try
            ' Printing is available only in mode 2. A new frm_Report is created on each click and
            ' kept in m_frmRep, which bwFileSave_DoWork later saves. The preview opens only if the
            ' report built successfully.
            If m_mode <> 2 Then Exit Sub

            m_frmRep = New frm_Report
            Dim Res As Boolean = m_frmRep.FIN_ISPIS_ProdajniNalog(m_frmRep.rptViewer.LocalReport, m_SellerOrder, False)
            If Res Then m_frmRep.ShowDialog()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "RM_DOCUMENTS"
    Private Sub btnSkladisniDokumenti_Click(sender As System.Object, e As System.EventArgs) Handles btnSkladisniDokumenti.Click
        Try
            ' Warehouse documents need the warehouse module view right. A change there refreshes
            ' the counters but, unlike bills, does not set ISChanged.
            If Not G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm = New frm_RM_SO_BL_DOCUMENTI(False, m_SellerOrder, Nothing, Nothing, Nothing)

            frm.ShowDialog()
            If frm.ISChanged Then
                GetDocumentsCounts()
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#Region "DOSTAVLJENO_FACTURiRANO"
    Private Sub btnDostavljenoFacturirano_Click(sender As System.Object, e As System.EventArgs) Handles btnDostavljenoFacturirano.Click
        Try
            ' Uses the same warehouse view right as the warehouse documents button; the dialog is
            ' opened read-only from this form's point of view, and its result is not checked.
            If Not G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm = New frm_RM_SO_BL_DOSTAVLJENO_FACTURIRANO(False, m_SellerOrder, Nothing, Nothing, 1)

            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Returns False only when the goods licence is registered, the order's status is final,
    ''' FIN_SO_CHECK_DOST_FACT is on, and query 609 for this order returns a row with ODSTUPANJE
    ''' above 0. For example, rows with 0, 0 and 2 give False at the third row. If the query fails,
    ''' an error is shown and the result stays True; an exception also leaves True.
    ''' </summary>
    Private Function CAN_CLOSE_SO() As Boolean
        CAN_CLOSE_SO = True

        Try
            'ovdje provjerit da li ima fakture avansi al dostave pa je tek onda moguce zakoinit dokument
            If G_LicenceStruct.IS_Robno_Registered Then

                Dim sos As New FIN_SO_Status(m_SellerOrder.STATUS_ID)

                If (sos.IS_FINAL And G_Postavke_DB.FIN_SO_CHECK_DOST_FACT) Then
                    Dim frm_get As New frm_BASE_DB_Get
                    Dim fil As New BASE_FILTER
                    fil.SO_ID = m_SellerOrder.ID
                    frm_get.SetAction(609, fil)
                    frm_get.ShowDialog()
                    If frm_get.isOK Then
                        Dim dt_SO_ID As DataTable = frm_get.ResObj
                        For i = 0 To dt_SO_ID.Rows.Count - 1
                            If GetValue(dt_SO_ID.Rows(i), "ODSTUPANJE") > 0 Then
                                CAN_CLOSE_SO = False
                                Exit For
                            End If
                        Next
                    Else
                        MessageBox.Show(frm_get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    frm_get.Dispose()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function

#Region "PROMJENA_OZNAKE_ZAKLJUE_NALOG"
    Private Sub lblSO_LABELA_Click(sender As System.Object, e As System.EventArgs) Handles lblSO_LABELA.Click
        Try
            ' The order label can be changed only when the FIN_SO_LABEL_CHANGE setting is on and
            ' the form is in mode 2. The new value is written through UpdateLabel, not the full
            ' Insert/Update save path, then the form reloads.
            If G_Postavke_DB.FIN_SO_LABEL_CHANGE And m_mode = 2 Then
                Dim FRM As New frm_HELP_EditTxt_ORIG(m_SellerOrder.SO_LABELA, False, "Izmjena broja prodajnog naloga", 500, False, True, False)
                If FRM.ShowDialog = Windows.Forms.DialogResult.OK Then
                    m_SellerOrder.SO_LABELA = FRM.CHOSED_VALUE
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


#Region "PROVJERA_RASPOLOZIVOSTI"
    Private Sub btnRaspolozivost_Click(sender As System.Object, e As System.EventArgs) Handles btnProvjera.Click
        Try
            Dim bEnableChanges As Boolean


            If grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No Then
                bEnableChanges = False
            Else
                bEnableChanges = True
            End If

            ' The availability dialog receives only the seller order, in its last argument; the
            ' other source arguments are Nothing.
            Dim frmRasp As New frm_WO_Raspolozivost(False, Nothing, Nothing, Nothing, Nothing, m_SellerOrder)
            frmRasp.ShowDialog()
            frmRasp.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#Region "FAKTURIRANJE_RAZLIKE_DOSTAVLJENO"
    Private Sub btnFakDostRobe_Click(sender As System.Object, e As System.EventArgs) Handles btnFakDostRobe.Click
        Try
            ' Invoicing delivered goods is blocked in a closed year. Query 615 lists this order's
            ' deliveries not yet invoiced. Rows present go to NewBill; an empty result shows an
            ' info message; a query failure shows its error text.
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim fil As New BASE_FILTER
            fil.SO_ID = m_SellerOrder.ID
            Dim frm_Get As New frm_BASE_DB_Get
            frm_Get.SetAction(615, fil)
            frm_Get.ShowDialog()
            If frm_Get.isOK Then
                Dim dt As DataTable = frm_Get.ResObj
                If dt.Rows.Count > 0 Then

                    If mod_Functions.NewBill(Nothing, m_SellerOrder, Nothing, True, dt, Nothing, Nothing, Nothing, Nothing, 0) Then
                        ' Counter refresh errors are swallowed here so they do not reach the outer
                        ' handler after NewBill has already returned True.
                        Try

                            GetDocumentsCounts()
                            ISChanged = True

                        Catch ex As Exception

                        End Try

                    End If

                Else
                    MessageBox.Show("Nema nefakturiranih otpremnica", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Else
                MessageBox.Show(frm_Get.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If


            frm_Get.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region


#Region "ART_LIST_INOUT"
    Private Sub btnArtInOut_Click(sender As System.Object, e As System.EventArgs) Handles btnArtInOut.Click
        Try
            ' The article in/out recap needs the goods licence and is filtered by both the order
            ' ID and its label.
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim fil As New BASE_FILTER
            fil.SO_ID = m_SellerOrder.ID
            fil.SO_LABEL = m_SellerOrder.SO_LABELA

            Dim frm As New frm_RM_IZV_RekapSklDocPoArtiklima(fil, False, 3, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Only builds the designer controls; this constructor loads no order data.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region "DisplayAdditional ITEMS"
    Private Sub cb_StavkeShow_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cb_StavkeShow.CheckedChanged
        Try
            ' Checked shows the item panel and maximizes the form. Unchecked collapses it and
            ' returns to a normal window 450 wide. Errors in resizing are ignored.
            If cb_StavkeShow.Checked Then
                Me.SplitContainer1.Panel2Collapsed = False
                Me.WindowState = FormWindowState.Maximized
            Else
                Me.SplitContainer1.Panel2Collapsed = True
                Me.Width = 450
                Me.WindowState = FormWindowState.Normal
            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "WORK_ORDER"
    Private Sub lblWO_Click(sender As System.Object, e As System.EventArgs) Handles lblWO.Click
        ShowWorkOrderDetail(m_SellerOrder.WO_ID)
    End Sub

    Private Sub btnWO_Click(sender As System.Object, e As System.EventArgs) Handles btnWO.Click
        Try
            ' Work orders need the production licence.
            If Not G_LicenceStruct.IS_Proizvodnja_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' A WO_ID above 0 means a work order already exists, so the user is only offered its
            ' details instead of creating a second one.
            If m_SellerOrder.WO_ID > 0 Then
                If MessageBox.Show("Već je kreiran radni nalog!" & vbCrLf & "Želite li otvoriti detalje radnog naloga?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ShowWorkOrderDetail(m_SellerOrder.WO_ID)
                End If
            Else
                'SELLER ORDER TO WO 2
                Dim frm_wo As New frm_WO_WorkOrder2
                ' A new work order form is preloaded with this order's articles; if it reports a
                ' change, the order is reloaded from the database.
                frm_wo.LoadSellerOrderArticles(m_SellerOrder)
                frm_wo.ShowDialog()
                If frm_wo.ISChanged Then
                    RefreshData()
                End If
                frm_wo.Dispose()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

End Class
