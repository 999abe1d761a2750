' Implements the button, keyboard, context-menu and reversal (storno) handlers of the
' supplier-return document form, all working on the shared m_DODUMENT object, the m_ds_Stavke item
' table and the m_mode value. The header pickers (warehouse, company, contact) write both the IDs
' on m_DODUMENT and the matching labels, and the context menu can clear each of them again. Saving
' pushes control values into m_DODUMENT with SetData, validates, optionally checks stock, then
' inserts in mode 3 or updates otherwise and reloads the form. StornDocument rebuilds the form as
' a new mode-3 document whose items are the source document's items with negated quantities and
' totals.
Imports Microsoft.Reporting.WinForms
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Partial Public Class frm_RM_POVRAT_DOBAVLJACU
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True after each successful save so code holding this form can tell that the stored
    ''' document changed.
    ''' </summary>
    Public ISChanged As Boolean = False
    Private ART_LIST_SHOW_FIRST As Boolean = True
    Private FILTER_ACTIVE As Boolean = False

    Private Sub lblUserCreated_Click(sender As Object, e As EventArgs)
        Try

            ShowUserDetail(m_DODUMENT.USR_ID_CREATED)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Form-wide shortcuts: Escape closes, F6 edits only in mode 2, F3 opens the article list, F9
    ''' or F5 saves except in mode 2, and any other key is passed to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F6 Then
            If Not m_mode = 2 Then Return
            btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            btnArticleList_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then
            If m_mode = 2 Then Return
            btnSave_Click(Nothing, Nothing)
        Else
            ShowPrecaci(e)
        End If
    End Sub
    ''' <summary>
    ''' Custom keyboard navigation for the item grid; every exception is swallowed so a navigation
    ''' failure never interrupts typing.
    ''' </summary>
    Private Sub grdStavke_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles grdStavke.KeyDown
        Try

            If Not grdStavke.ActiveRow Is Nothing Then
                If grdStavke.ActiveCell Is Nothing Then Return
                ' The OPIS cell keeps every key except Tab for its own editor, so Enter and the
                ' arrows edit text there instead of moving between cells.
                If grdStavke.ActiveCell.Column.Key = "OPIS" AndAlso Not e.KeyCode = Keys.Tab Then
                    e.Handled = False
                    Return
                End If

                If e.KeyCode = Keys.Enter Then
                    ' Enter on the DELETE cell only flags the row through DELETED and recalculates
                    ' the totals; the row stays in the table.
                    If grdStavke.ActiveCell.Column.Key = "DELETE" Then
                        grdStavke.ActiveRow.Cells("DELETED").Value = True
                        Recalculate_Document_Data()
                        grdStavke.Focus()
                    Else
                        ' Enter elsewhere moves down one row and back to the first column; landing
                        ' on the grid's add row opens it for editing right away.
                        grdStavke.PerformAction(UltraGridAction.BelowCell)
                        grdStavke.PerformAction(UltraGridAction.FirstColInBand)
                        If grdStavke.ActiveRow.IsAddRow Then
                            EnterEditModeOnAddRow()
                        End If

                    End If

                ElseIf e.KeyCode = Keys.Down Then
                    ' In NAZIV and CODE the Up and Down keys are left unhandled so the cell's own
                    ' editor receives them.
                    If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                        e.Handled = False
                        Return
                    End If
                    e.Handled = True
                    grdStavke.PerformAction(UltraGridAction.BelowCell)
                    grdStavke.PerformAction(UltraGridAction.FirstColInBand)
                ElseIf e.KeyCode = Keys.Up Then
                    If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                        e.Handled = False
                        Return
                    End If
                    e.Handled = True
                    grdStavke.PerformAction(UltraGridAction.AboveCell)
                    grdStavke.PerformAction(UltraGridAction.FirstColInBand)
                ElseIf e.KeyCode = Keys.Right Then
                    e.Handled = True
                    grdStavke.PerformAction(UltraGridAction.NextCell)
                    grdStavke.PerformAction(UltraGridAction.FirstColInBand)
                ElseIf e.KeyCode = Keys.Left Then
                    e.Handled = True
                    grdStavke.PerformAction(UltraGridAction.PrevCell)
                    grdStavke.PerformAction(UltraGridAction.FirstColInBand)

                ElseIf e.KeyCode = Keys.Tab Then
                    ' Tab skips cells that do not enter edit mode, stopping when NextCell returns
                    ' False at the end of the grid or when no cell is active.
                    If m_mode = 2 Then Return
                    e.Handled = True
                    grdStavke.PerformAction(UltraGridAction.NextCell)
                    grdStavke.PerformAction(UltraGridAction.FirstColInBand)
                    Dim oTMPcell = grdStavke.ActiveCell
                    Do While Not oTMPcell Is Nothing AndAlso Not oTMPcell.IsInEditMode
                        If Not grdStavke.PerformAction(UltraGridAction.NextCell) Then
                            Exit Do
                        End If
                        grdStavke.PerformAction(UltraGridAction.FirstColInBand)
                        oTMPcell = grdStavke.ActiveCell
                    Loop

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Save path: SetData, item sign check, ValidateFields, optional stock check, SetData again,
    ''' then Insert for mode 3 or Update for any other mode, and finally a reload of the saved
    ''' document.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try
            SetData()
            If Not IsStavkeOK(m_DODUMENT) Then
                ' The dialog has only an OK button, so its result converts to True and the save
                ' stops after the message whenever IsStavkeOK fails.
                If MessageBox.Show("Stavke za ovaj tip dokumenta nemaju valjan predznak za količinu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information) Then Return
            End If
            If ValidateFields() = True Then

                ' When the availability setting is on, the availability form is built for this
                ' document and its m_IS_COUNT_OK decides whether saving may go on.
                If G_RM_POSTAVKE.CHECK_AVAILABILITY Then
                    Dim frmRaspolozivost = New frm_WO_Raspolozivost(False, Nothing, Nothing, m_DODUMENT, Nothing, Nothing)
                    If Not frmRaspolozivost.m_IS_COUNT_OK Then
                        MessageBox.Show("Postoje artikli s nedovoljnim stanjem na skladištu!" & vbNewLine & "Prilagodite količine na dokumentu onima na skladistu!", "Info", MessageBoxButtons.OK)
                        Return
                    End If
                End If

                ' Control values are copied into m_DODUMENT again just before the write, after the
                ' checks and the availability form have run.
                SetData()

                If m_mode = 3 Then
                    Call m_DODUMENT.Insert()
                Else
                    Call m_DODUMENT.Update()
                End If

                ISChanged = True
                LoadData(m_DODUMENT)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' CanEdit_RM_Document decides whether the stored document may still be changed before the form
    ''' is switched to mode 1.
    ''' </summary>
    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        If Not CanEdit_RM_Document(m_DODUMENT, True) Then Return
        SetMode(1)

    End Sub

    ''' <summary>
    ''' In mode 1 Cancel throws away unsaved edits by reloading the stored document; in any other
    ''' mode it closes the form.
    ''' </summary>
    Private Sub btnCancel_Click_1(sender As Object, e As EventArgs) Handles btnCancel.Click
        If m_mode = 1 Then
            RefreshData()
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds m_DODUMENT from storage using only its header ID, so all unsaved changes on the
    ''' form are lost.
    ''' </summary>
    Public Sub RefreshData()
        Try
            LoadData(New RM_Document(m_DODUMENT.DOC_ZAGLAVLJE_ID))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears whichever header link the context menu was opened on, both the ID and its label;
    ''' ignored in mode 2.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click
        If m_mode = 2 Then Return
        Dim menuItem As ToolStripMenuItem
        menuItem = CType(sender, ToolStripMenuItem)

        ' Get the containing control from the ContextMenuStrip property.
        Dim ownerStrip As ContextMenuStrip
        ownerStrip = CType(menuItem.Owner, ContextMenuStrip)

        If ownerStrip.SourceControl.Equals(lblSKLADISTA) Then
            m_DODUMENT.SKLADISTE_ID = Nothing
            lblSKLADISTA.Text = ""

        ElseIf ownerStrip.SourceControl.Equals(lblCompany) Then
            m_DODUMENT.COMPANY_ID = Nothing
            lblCompany.Text = ""
        ElseIf ownerStrip.SourceControl.Equals(lblContact) Then
            m_DODUMENT.CONTACT_ID = Nothing
            lblContact.Text = ""
        ElseIf ownerStrip.SourceControl.Equals(lblPrimka) Then
            ' Clearing the receipt label also drops the link to the document being reversed.
            m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID = Nothing
            lblPrimka.Text = ""

        End If
    End Sub

    Private Sub btnPrintPreview_Click(sender As System.Object, e As System.EventArgs)
        Try
            If m_mode = 2 Then
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the warehouse from the active row of the picker; choosing the warehouse already set
    ''' changes nothing.
    ''' </summary>
    Private Sub btnListaSkladista_Click(sender As System.Object, e As System.EventArgs) Handles btnListaSkladista.Click
        Try
            Dim frmListaSkladista As New frm_RM_SkladisteLista(True, 3)
            If frmListaSkladista.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not frmListaSkladista.grdItems.ActiveRow Is Nothing Then
                    If Not m_DODUMENT.SKLADISTE_ID = GetValue(frmListaSkladista.grdItems.ActiveRow, "SKL_ID") Then
                        m_DODUMENT.SKLADISTE_NAME = GetValue(frmListaSkladista.grdItems.ActiveRow, "SKL_NAME")
                        m_DODUMENT.SKLADISTE_ID = GetValue(frmListaSkladista.grdItems.ActiveRow, "SKL_ID")
                        lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME

                    End If
                End If
            End If
            frmListaSkladista.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the text of the control the menu was opened on; passing False means the clipboard
    ''' data is not kept after the application exits, and failures are ignored.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim menuItem As ToolStripMenuItem
            menuItem = CType(sender, ToolStripMenuItem)
            Dim ownerStrip As ContextMenuStrip
            ownerStrip = CType(menuItem.Owner, ContextMenuStrip)
            System.Windows.Forms.Clipboard.SetDataObject(ownerStrip.SourceControl.Text, False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Choosing a company also clears the contact, since the previous contact came with the
    ''' previous company; an ID of 0 or less is treated as no choice.
    ''' </summary>
    Private Sub btnListComp_Click(sender As System.Object, e As System.EventArgs) Handles btnListComp.Click
        Try
            Dim frmListaFirmi As New frm_BASE_CompanyList(1, True, False)
            If frmListaFirmi.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frmListaFirmi.CHOSED_COMPANY_ID > 0 Then
                    m_DODUMENT.COMPANY_NAME = frmListaFirmi.CHOSED_COMPANY_NAME
                    lblCompany.Text = frmListaFirmi.CHOSED_COMPANY_NAME
                    m_DODUMENT.COMPANY_ID = frmListaFirmi.CHOSED_COMPANY_ID
                    lblContact.Text = ""
                    m_DODUMENT.CONTACT_ID = Nothing
                End If
            End If
            frmListaFirmi.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListContacts_Click(sender As System.Object, e As System.EventArgs) Handles btnListContacts.Click
        Try
            ' The contact list opens for the current company, and a chosen contact overwrites the
            ' company with the contact's own company.
            Dim frmListaKontakata As New frm_BASE_ContactList(m_DODUMENT.COMPANY_ID, m_DODUMENT.COMPANY_NAME, True)
            If frmListaKontakata.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not frmListaKontakata.CHOSED_CONTACT_ID.Equals(Nothing) Then
                    m_DODUMENT.CONTACT_NAME = frmListaKontakata.CHOSED_CONTACT_NAME
                    lblContact.Text = frmListaKontakata.CHOSED_CONTACT_NAME
                    m_DODUMENT.CONTACT_ID = frmListaKontakata.CHOSED_CONTACT_ID
                    m_DODUMENT.COMPANY_NAME = frmListaKontakata.CHOSED_COMPANY_NAME
                    lblCompany.Text = frmListaKontakata.CHOSED_COMPANY_NAME
                    m_DODUMENT.COMPANY_ID = frmListaKontakata.CHOSED_COMPANY_ID

                End If
            End If
            frmListaKontakata.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens maximized when the local RM_FORM_MAXIMIZED setting is on.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        If G_Postavke_LOCAL.RM_FORM_MAXIMIZED Then
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    ''' <summary>
    ''' A click on the DELETE button cell flags the row as deleted through its DELETED cell.
    ''' </summary>
    Private Sub grdZavisni_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs)
        Try
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Printing runs only in mode 2; bwFileSave is started after the preview dialog closes, and the
    ''' preview form is disposed whether or not the report was prepared.
    ''' </summary>
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        Try
            If m_mode = 2 Then
                Dim frmPreview As New frm_Report
                If frmPreview.RM_ISPIS_DOCUMENT(frmPreview.rptViewer.LocalReport, m_DODUMENT, False, False) Then
                    Call frmPreview.ShowDialog()
                    bwFileSave = New System.ComponentModel.BackgroundWorker()
                    bwFileSave.RunWorkerAsync()
                End If
                frmPreview.Dispose()

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The Storno button follows the reversal links first: an already reversed document offers the
    ''' reversing one, a document that is itself a reversal offers the original, and only a document
    ''' with neither link gets reversed.
    ''' </summary>
    Private Sub btnStorn_Click(sender As Object, e As EventArgs) Handles btnStorn.Click
        Try
            If Not CanEdit_RM_Document(m_DODUMENT, False) Then Return
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                If MessageBox.Show("Dokument je već storniran dokumentom " & m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL & "!" & vbNewLine & "Želite li otvoriti stornirani račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)

                End If
            Else
                If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                    If MessageBox.Show("Dokument je sam storno dokumenta!" & vbNewLine & "Želite li otvoriti račun koji je storniran ovim računom?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)

                    End If
                Else
                    StornDocument(m_DODUMENT)
                End If
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the form into a new mode-3 document that reverses oDocument: header links are copied,
    ''' the description names the source label, and each item row gets the negated quantity.
    ''' </summary>
    Public Sub StornDocument(ByVal oDocument As RM_Document)
        Try

            ClearControls()
            SetMode(3)
            ' The item table is emptied before rows are copied, so no earlier rows remain among
            ' the reversed ones.
            m_ds_Stavke.Rows.Clear()
            dtDateDocument.Value = Now
            m_DODUMENT.COMPANY_ID = oDocument.COMPANY_ID
            m_DODUMENT.CONTACT_ID = oDocument.CONTACT_ID
            m_DODUMENT.SKLADISTE_ID = oDocument.SKLADISTE_ID
            m_DODUMENT.SO_ID = oDocument.SO_ID
            m_DODUMENT.SO_LABEL = oDocument.SO_LABEL
            lblCompany.Text = oDocument.COMPANY_NAME
            lblContact.Text = oDocument.CONTACT_NAME
            lblSKLADISTA.Text = oDocument.SKLADISTE_NAME

            '*** STORNO
            txtDescription.Text = "Storno dokumenta: " & oDocument.DOC_ZAGLAVLJE_LABEL
            ' Points the new document at its source through DOC_ZAGLAVLJE_STORNED_ID, the same
            ' link shown by lblPrimka.
            m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID = oDocument.DOC_ZAGLAVLJE_ID

            '*** STAVKE
            For i As Integer = 0 To oDocument.dtStavke.Rows.Count - 1
                ' Each item has its own Try, so a failing row shows a message and the loop goes
                ' on; the row added before the failure stays in the table.
                Try
                    Dim oRow As DataRow = m_ds_Stavke.Rows.Add()
                    Dim objID As Integer = oDocument.dtStavke.Rows(i)("SDS_ART_ID")
                    ' Sales price, MPC, tax, POVRATNA_NAKNADA and packaging are read from the
                    ' current article record, not from the source item.
                    Dim objArtikal As New FIN_Artical(objID)
                    oRow("NAZIV") = oDocument.dtStavke.Rows(i)("ART_NAZIV")
                    oRow("OPIS") = oDocument.dtStavke.Rows(i)("SDS_STAVKA_OPIS")
                    oRow("ARTIKAL_ID") = oDocument.dtStavke.Rows(i)("SDS_ART_ID")
                    oRow("CODE") = oDocument.dtStavke.Rows(i)("ART_SIFRA")
                    ' Only the quantity and totals are negated while unit prices stay positive:
                    ' SDS_COUNT 5 becomes QUANTITY -5.
                    oRow("QUANTITY") = -oDocument.dtStavke.Rows(i)("SDS_COUNT")
                    oRow("RABAT") = oDocument.dtStavke.Rows(i)("SDS_DISCOUNT")
                    oRow("JED_MJERE") = oDocument.dtStavke.Rows(i)("SDS_MJERA")
                    oRow("PRICE") = GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED")
                    ' PRICE_RABAT is the unit price minus the discount percent: PRICE 10 with
                    ' RABAT 20 gives 10 - 10*20/100 = 8.
                    oRow("PRICE_RABAT") = oRow("PRICE") - (oRow("PRICE") * oRow("RABAT") / 100)
                    oRow("PRICE_ZAV") = GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED_ZAVISNI")
                    oRow("PRICE_TOT") = GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED_TOTAL")
                    ' Totals are the stored unit totals times the original count with the sign
                    ' flipped: PRICE_TOT 8.5 and SDS_COUNT 5 give TOTAL -42.5, and TOTAL_ZAV is
                    ' built the same way from PRICE_ZAV.
                    oRow("TOTAL") = -oRow("PRICE_TOT") * GetValue(oDocument.dtStavke.Rows(i), "SDS_COUNT")
                    oRow("TOTAL_ZAV") = -oRow("PRICE_ZAV") * GetValue(oDocument.dtStavke.Rows(i), "SDS_COUNT")

                    oRow("PRICE_JED_PRODAJNI") = objArtikal.PRICE
                    oRow("PRICE_JED_PRODAJNI_MPC") = objArtikal.MPC
                    oRow("PDV") = objArtikal.TAX_value
                    oRow("PDV_ID") = objArtikal.TAXES_ID
                    oRow("PN") = objArtikal.POVRATNA_NAKNADA
                    oRow("PAKIRANJE") = objArtikal.ART_PAKIRANJE
                    oRow("DELETED") = False


                    oRow("DELETE") = "BRIŠI"


                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next
            ' Commits pending grid edits to the bound data once all item rows are added.
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub lblContact_Click(sender As Object, e As EventArgs) Handles lblContact.Click
        Try

            ' The label clicks open detail forms only when the matching ID is set; their errors
            ' are ignored.
            If Not m_DODUMENT.CONTACT_ID.Equals(Nothing) Then
                ShowContactDetail(m_DODUMENT.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblCompany_Click(sender As Object, e As EventArgs) Handles lblCompany.Click
        Try

            If m_DODUMENT.COMPANY_ID > 0 Then
                ShowCompanyDetail(m_DODUMENT.COMPANY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblStornedDocument_Click(sender As Object, e As EventArgs) Handles lblPrimka.Click
        Try
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblStornedByDocument_Click(sender As Object, e As EventArgs) Handles lblStornedByDocument.Click
        Try
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)

            End If
        Catch ex As Exception

        End Try
    End Sub
#Region "Primke"

    ''' <summary>
    ''' Lets the user pick a receipt (document type 1) from the current warehouse's log and then
    ''' starts a reversal of it.
    ''' </summary>
    Private Sub btnListPrimke_Click(sender As Object, e As EventArgs) Handles btnListPrimke.Click
        Try

            ' The filter limits the log to document type 1 in the document's current warehouse.
            Dim oFilter As New DRATATO.BASE_FILTER
            oFilter.INDEX = 1
            oFilter.DOKUMENT_ID = 1
            oFilter.SKLADISTE_ID = m_DODUMENT.SKLADISTE_ID
            oFilter.SKLADISTE = GetSkladisteName_BySklad_ID(m_DODUMENT.SKLADISTE_ID)

            Dim frmList As New frm_RM_DnevnikSkladista_o(oFilter, True, GetSkladisteTypes())
            If frmList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not frmList.grdItems.ActiveRow Is Nothing Then
                    Dim objPrimka As New RM_Document(frmList.CHOSED_ID)
                    ' The chosen document is reloaded and rejected unless it is of type 1, not yet
                    ' reversed and not itself a reversal.
                    If Not objPrimka.DOCUMENT_ID = 1 Then
                        MessageBox.Show(GetErrorMessage("Dokument nije '" & GetDocumentNameByID(1) & "'!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return
                    End If
                    If objPrimka.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                        MessageBox.Show(GetErrorMessage("Odabrani dokument je storniran!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return
                    End If
                    If objPrimka.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                        MessageBox.Show(GetErrorMessage("Odabrani dokument je storno dokumenta " & objPrimka.DOC_ZAGLAVLJE_STORNED_LABEL & "!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return
                    End If
                    lblPrimka.Text = frmList.CHOSED_NAME
                    m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID = frmList.CHOSED_ID
                    ' StornDocument replaces the header and items with those from the receipt and
                    ' sets the reversal link again from it.
                    StornDocument(objPrimka)
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region
End Class
