' Drives the commission-return form's grid keyboard navigation, the save, edit and cancel cycle,
' the warehouse, company and contact pickers, context-menu clear and copy, printing, and the
' building of a storno document from an existing one. Header data lives in m_DODUMENT and item
' rows in m_ds_Stavke, which is bound to grdStavke. m_mode gates editing throughout. Saving runs
' SetData, then ValidateFields, then Insert or Update, then LoadData. A storno starts from
' btnStorn or btnListPrimke, passes through StornDocument, and ends with
' Recalculate_Document_Data.
Imports Infragistics.Win
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports Microsoft.Reporting.WinForms


Partial Public Class frm_RM_ODJAVA_KOMISIJE
    Inherits Form

    ''' <summary>
    ''' Set to True after each successful save so that code holding the form can tell the document
    ''' was written. Nothing in this file resets it.
    ''' </summary>
    Public ISChanged As Boolean = False

    ''' <summary>
    ''' Overrides Enter, the arrow keys and Tab so that moving to another cell also opens its
    ''' editor. Nothing happens without an active row, and the handler returns early without an
    ''' active cell.
    ''' </summary>
    Private Sub grdStavke_KeyDown(sender As Object, e As KeyEventArgs) Handles grdStavke.KeyDown
        '16.01.2012.
        If Not Me.grdStavke.ActiveRow Is Nothing Then
            If Me.grdStavke.ActiveCell Is Nothing Then Exit Sub

            ' In the OPIS column every key except Tab is left to the cell editor, so Enter and the
            ' arrows work inside the text instead of moving focus.
            If Me.grdStavke.ActiveCell.Column.Key = "OPIS" Then
                If e.KeyCode <> Keys.Tab Then e.Handled = False : Exit Sub
            End If

            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                Me.grdStavke.PerformAction(UltraGridAction.BelowCell)
                Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)
            ElseIf e.KeyCode = Keys.Down Then
                ' In NAZIV and CODE, Down is left unhandled so the cell's own editor receives it
                ' rather than the grid moving a row.
                If Me.grdStavke.ActiveCell.Column.Key = "NAZIV" Or Me.grdStavke.ActiveCell.Column.Key = "CODE" Then
                    e.Handled = False
                    Exit Sub
                Else
                    e.Handled = True
                    Me.grdStavke.PerformAction(UltraGridAction.BelowCell)
                    Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                End If
            ElseIf e.KeyCode = Keys.Up Then
                ' Up follows the same rule as Down: it is passed through in NAZIV and CODE and
                ' moves one row up everywhere else.
                If Me.grdStavke.ActiveCell.Column.Key = "NAZIV" Or Me.grdStavke.ActiveCell.Column.Key = "CODE" Then
                    e.Handled = False
                    Exit Sub
                Else
                    e.Handled = True
                    Me.grdStavke.PerformAction(UltraGridAction.AboveCell)
                    Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                End If


            ElseIf e.KeyCode = Keys.Right Then
                e.Handled = True
                Me.grdStavke.PerformAction(UltraGridAction.NextCellByTab)
                Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)
            ElseIf e.KeyCode = Keys.Left Then
                e.Handled = True
                Me.grdStavke.PerformAction(UltraGridAction.PrevCellByTab)
                Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)
            ElseIf e.KeyCode = Keys.Tab Then
                ' In READ mode Tab is not handled here and keeps the grid's default behaviour.
                If m_mode = EDIT_MODE.READ Then Exit Sub
                e.Handled = True
                Me.grdStavke.PerformAction(UltraGridAction.NextCellByTab)
                Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)

                ' Skips cells that refuse edit mode by tabbing forward until one opens its editor.
                ' The loop stops when NextCellByTab returns False at the end of the tab order or
                ' when no cell is active.
                Dim ACTIVE_CELL As UltraGridCell = Me.grdStavke.ActiveCell

                While Not ACTIVE_CELL Is Nothing AndAlso ACTIVE_CELL.IsInEditMode = False
                    If Not Me.grdStavke.PerformAction(UltraGridAction.NextCellByTab) Then Exit While

                    Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode)
                    ACTIVE_CELL = Me.grdStavke.ActiveCell
                End While
            End If
        End If
    End Sub

    ''' <summary>
    ''' SetData runs before ValidateFields so validation sees the current control values. It runs
    ''' again after validation passes, just before the write. NEW mode inserts and any other mode
    ''' updates, and LoadData then reloads the form from the saved object. Any exception is shown as
    ''' a message and leaves ISChanged untouched.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            SetData()

            If ValidateFields() Then
                SetData()
                If m_mode = EDIT_MODE.NEW Then
                    m_DODUMENT.Insert()

                Else
                    m_DODUMENT.Update()
                End If

                ISChanged = True
                LoadData(m_DODUMENT)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' Edit mode is entered only when CanEdit_RM_Document allows it for the current document.
        If CanEdit_RM_Document(m_DODUMENT, True) = False Then Exit Sub

        SetMode(EDIT_MODE.EDIT)
    End Sub

    ''' <summary>
    ''' In EDIT mode, Cancel discards unsaved changes by reloading the stored document. In any other
    ''' mode it closes the form.
    ''' </summary>
    Private Sub btnCancel_Click_1(sender As Object, e As EventArgs) Handles btnCancel.Click
        If m_mode = EDIT_MODE.EDIT Then
            RefreshData()

        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds a fresh RM_Document from the header id DOC_ZAGLAVLJE_ID and hands it to LoadData, so
    ''' values edited in the controls are replaced by the stored ones.
    ''' </summary>
    Public Sub RefreshData()
        Try
            Dim oDocument As New RM_Document(m_DODUMENT.DOC_ZAGLAVLJE_ID)
            LoadData(oDocument)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The menu's SourceControl identifies which label was right-clicked. The matching id is
    ''' cleared (0 for numeric ids, Nothing for CONTACT_ID) and the label is blanked. Other source
    ''' controls are ignored, and READ mode does nothing. Clearing lblPrimka drops the link to the
    ''' storned document but leaves the item rows already copied.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click
        If m_mode = EDIT_MODE.READ Then Exit Sub
        Dim oMenu As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        Dim ContextMnu As ContextMenuStrip = oMenu.Owner

        If ContextMnu.SourceControl.Equals(lblSKLADISTA) Then
            m_DODUMENT.SKLADISTE_ID = 0
            lblSKLADISTA.Text = ""

        ElseIf ContextMnu.SourceControl.Equals(lblCompany) Then
            m_DODUMENT.COMPANY_ID = 0
            lblCompany.Text = ""

        ElseIf ContextMnu.SourceControl.Equals(lblContact) Then
            m_DODUMENT.CONTACT_ID = Nothing
            lblContact.Text = ""

        ElseIf ContextMnu.SourceControl.Equals(lblPrimka) Then
            m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID = 0
            lblPrimka.Text = ""
        End If
    End Sub

    Private Sub btnPrintPreview_Click(sender As Object, e As EventArgs)
        Try
            If m_mode = EDIT_MODE.READ Then

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' On OK with a selected row, the warehouse name and id are copied only when the id differs.
    ''' For example, if SKLADISTE_ID is 3 and the chosen SKL_ID is 3, nothing changes.
    ''' </summary>
    Private Sub btnListaSkladista_Click(sender As Object, e As EventArgs) Handles btnListaSkladista.Click
        Try
            Using oFRM As New frm_RM_SkladisteLista(True, 3)
                If oFRM.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If Not oFRM.grdItems.ActiveRow Is Nothing Then
                        If Not m_DODUMENT.SKLADISTE_ID = GetValue(oFRM.grdItems.ActiveRow, "SKL_ID") Then
                            m_DODUMENT.SKLADISTE_NAME = GetValue(oFRM.grdItems.ActiveRow, "SKL_NAME")
                            m_DODUMENT.SKLADISTE_ID = GetValue(oFRM.grdItems.ActiveRow, "SKL_ID")
                            lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
                        End If
                    End If
                End If
            End Using

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by both copy menu items. It copies the text of whichever control opened the context
    ''' menu, and passing False to SetDataObject keeps the data from persisting after the
    ''' application exits. Any failure is ignored.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim oMenu As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            Dim ContextMnu As ContextMenuStrip = oMenu.Owner
            Clipboard.SetDataObject(ContextMnu.SourceControl.Text, False)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only a chosen id above 0 is accepted. Picking a company also clears the contact, so a
    ''' contact selected under the previous company does not stay on the document.
    ''' </summary>
    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try

            Using frm As New frm_BASE_CompanyList(1, True, False)
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If frm.CHOSED_COMPANY_ID > 0 Then
                        m_DODUMENT.COMPANY_NAME = frm.CHOSED_COMPANY_NAME
                        lblCompany.Text = frm.CHOSED_COMPANY_NAME
                        m_DODUMENT.COMPANY_ID = frm.CHOSED_COMPANY_ID
                        lblContact.Text = ""
                        m_DODUMENT.CONTACT_ID = Nothing
                    End If
                End If
            End Using

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lists contacts for the current company. Choosing a contact also overwrites the company name
    ''' and id with the company the dialog returns for that contact.
    ''' </summary>
    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try
            Dim OFRM As New frm_BASE_ContactList(m_DODUMENT.COMPANY_ID, m_DODUMENT.COMPANY_NAME, True)
            If OFRM.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not OFRM.CHOSED_CONTACT_ID.Equals(Nothing) Then

                    m_DODUMENT.CONTACT_NAME = OFRM.CHOSED_CONTACT_NAME
                    lblContact.Text = OFRM.CHOSED_CONTACT_NAME

                    m_DODUMENT.CONTACT_ID = OFRM.CHOSED_CONTACT_ID

                    m_DODUMENT.COMPANY_NAME = OFRM.CHOSED_COMPANY_NAME
                    lblCompany.Text = OFRM.CHOSED_COMPANY_NAME

                    m_DODUMENT.COMPANY_ID = OFRM.CHOSED_COMPANY_ID

                End If
            End If
            OFRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens maximized when the local setting RM_FORM_MAXIMIZED is on.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If G_Postavke_LOCAL.RM_FORM_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Marks the row through its DELETED cell instead of removing it from the data. Exceptions are
    ''' ignored.
    ''' </summary>
    Private Sub grdZavisni_ClickCellButton(sender As Object, e As CellEventArgs)
        Try
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Printing works only in READ mode. With ODJAVA_WITH_DISCOUNT set, the
    ''' RM_ISPIS_ODJAVA_KOMISIJE report is used; otherwise the generic RM_ISPIS_DOCUMENT report is
    ''' used. PrintReport is called only when the fill method returns True.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            If m_mode = EDIT_MODE.READ Then

                If m_mode = EDIT_MODE.READ Then
                    If G_RM_POSTAVKE.ODJAVA_WITH_DISCOUNT Then
                        Using frm1 As New frm_Report
                            If frm1.RM_ISPIS_ODJAVA_KOMISIJE(frm1.rptViewer.LocalReport, m_DODUMENT) Then
                                Dim oPrint As New BASE_PrintReport
                                oPrint.PrintReport(frm1.rptViewer.LocalReport, 1, "", "")
                            End If
                        End Using

                    Else
                        Using frm2 As New frm_Report
                            If frm2.RM_ISPIS_DOCUMENT(frm2.rptViewer.LocalReport, m_DODUMENT, False, False) Then
                                Dim oPrint As New BASE_PrintReport
                                oPrint.PrintReport(frm2.rptViewer.LocalReport, 1, "", "")

                            End If
                        End Using
                    End If
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

        Try

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The checks run in order. If the document has already been storned, the user is offered the
    ''' storno that replaced it. If the document is itself a storno, the user is offered the
    ''' original. Only when neither link is set is the form turned into a new storno of the current
    ''' document.
    ''' </summary>
    Private Sub btnStorn_Click(sender As Object, e As EventArgs) Handles btnStorn.Click
        Try
            If CanEdit_RM_Document(m_DODUMENT, False) = False Then Exit Sub

            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                Dim Odgovor As DialogResult
                Odgovor = MessageBox.Show("Dokument je već storniran dokumentom " & m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL & "!" & vbCrLf & "Želite li otvoriti stornirani račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If Odgovor = Windows.Forms.DialogResult.Yes Then
                    Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
                End If

            ElseIf m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                Dim Odgovor As DialogResult
                Odgovor = MessageBox.Show("Dokument je sam storno dokumenta!" & vbCrLf & "Želite li otvoriti račun koji je storniran ovim računom?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If Odgovor = Windows.Forms.DialogResult.Yes Then
                    Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
                End If
            Else
                StornDocument(m_DODUMENT)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form to NEW and fills it from oDocument. The company, contact, warehouse and SO
    ''' fields are copied, the date is set to now, the description names the source label, and
    ''' DOC_ZAGLAVLJE_STORNED_ID links back to the source.
    ''' </summary>
    Public Sub StornDocument(ByVal oDocument As RM_Document)
        Try
            ClearControls()
            SetMode(EDIT_MODE.NEW)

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
            txtDescription.Text = "Povrat po dokumentu: " & oDocument.DOC_ZAGLAVLJE_LABEL

            lblPrimka.Text = oDocument.DOC_ZAGLAVLJE_LABEL
            m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID = oDocument.DOC_ZAGLAVLJE_ID

            'populate stavke
            Dim i As Integer

            ' Each row has its own Try, so one failing row shows a message and the loop continues.
            ' The row already created by Rows.Add stays in m_ds_Stavke with only the columns set
            ' before the failure.
            For i = 0 To oDocument.dtStavke.Rows.Count - 1
                Try
                    Dim dr As DataRow = m_ds_Stavke.Rows.Add()
                    Dim iART_ID As Integer = oDocument.dtStavke.Rows(i).Item("SDS_ART_ID")
                    Dim oART As New FIN_Artical(iART_ID)
                    dr("NAZIV") = oDocument.dtStavke.Rows(i).Item("ART_NAZIV")
                    dr("OPIS") = oDocument.dtStavke.Rows(i).Item("SDS_STAVKA_OPIS")
                    dr("ARTIKAL_ID") = oDocument.dtStavke.Rows(i).Item("SDS_ART_ID")
                    dr("CODE") = oDocument.dtStavke.Rows(i).Item("ART_SIFRA")
                    ' The quantity is negated. For example, an SDS_COUNT of 5 becomes a QUANTITY
                    ' of -5.
                    dr("QUANTITY") = -oDocument.dtStavke.Rows(i).Item("SDS_COUNT")
                    dr("RABAT") = oDocument.dtStavke.Rows(i).Item("SDS_DISCOUNT")
                    dr("JED_MJERE") = oDocument.dtStavke.Rows(i).Item("SDS_MJERA")
                    dr("PRICE") = GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED")
                    ' The unit price is reduced by the RABAT percentage. For example, PRICE 100
                    ' with RABAT 10 gives 100 - (100*10)/100 = 90.
                    dr("PRICE_RABAT") = dr("PRICE") - ((dr("PRICE") * dr("RABAT")) / 100)
                    dr("PRICE_ZAV") = GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED_ZAVISNI")
                    dr("PRICE_TOT") = GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED_TOTAL")
                    ' Totals take their sign from the negation while unit prices stay positive.
                    ' For example, PRICE_TOT 12.5 with SDS_COUNT 4 gives a TOTAL of -50, and
                    ' TOTAL_ZAV follows the same rule with PRICE_ZAV.
                    dr("TOTAL") = (-dr("PRICE_TOT")) * GetValue(oDocument.dtStavke.Rows(i), "SDS_COUNT")
                    dr("TOTAL_ZAV") = (-dr("PRICE_ZAV")) * GetValue(oDocument.dtStavke.Rows(i), "SDS_COUNT")

                    ' Selling price, MPC, tax, return fee and packaging come from the current
                    ' FIN_Artical record rather than the storned document, so they reflect article
                    ' data at the time of the storno.
                    dr("PRICE_JED_PRODAJNI") = oART.PRICE
                    dr("PRICE_JED_PRODAJNI_MPC") = oART.MPC
                    dr("PDV") = oART.TAX_value
                    dr("PDV_ID") = oART.TAXES_ID
                    dr("PN") = oART.POVRATNA_NAKNADA
                    dr("PAKIRANJE") = oART.ART_PAKIRANJE

                    ' New rows start not deleted, and DELETE holds the caption for the row's
                    ' delete button.
                    dr("DELETED") = False
                    dr("DELETE") = "BRIŠI"

                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            ' Document totals are recalculated once after every row is added, and UpdateData then
            ' commits pending grid edits to the data source.
            Recalculate_Document_Data()
            grdStavke.UpdateData()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the contact in read mode only when a contact is set. Errors are ignored.
    ''' </summary>
    Private Sub lblContact_Click(sender As Object, e As EventArgs) Handles lblContact.Click
        Try
            If Not m_DODUMENT.CONTACT_ID.Equals(Nothing) Then
                ShowContactDetail(m_DODUMENT.CONTACT_ID, EDIT_MODE.READ, False)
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

    ''' <summary>
    ''' Opens the storned document or the storning document when the matching id is above 0. Errors
    ''' are ignored, as in the other label clicks.
    ''' </summary>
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

    ''' <summary>
    ''' Lists documents of type id 1 in the current warehouse. The chosen document is rejected with
    ''' a message if it is of another type, if it has already been storned, or if it is itself a
    ''' storno, and in each of those cases the form is left unchanged. StornDocument then sets
    ''' lblPrimka and the storned id again from the loaded document.
    ''' </summary>
    Private Sub btnListPrimke_Click(sender As Object, e As EventArgs) Handles btnListPrimke.Click
        Try
            Dim oFilter As New BASE_FILTER
            oFilter.INDEX = 1
            oFilter.DOKUMENT_ID = 1
            oFilter.SKLADISTE_ID = m_DODUMENT.SKLADISTE_ID
            oFilter.SKLADISTE = GetSkladisteName_BySklad_ID(m_DODUMENT.SKLADISTE_ID)

            Using oFRM As New frm_RM_DnevnikSkladista_o(oFilter, True, GetSkladisteTypes)

                If oFRM.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If Not oFRM.grdItems.ActiveRow Is Nothing Then
                        Dim oDocument As New RM_Document(oFRM.CHOSED_ID)

                        If Not oDocument.DOCUMENT_ID = 1 Then
                            MessageBox.Show(GetErrorMessage("Dokument nije '" & GetDocumentNameByID(1) & "'!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If

                        If oDocument.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                            MessageBox.Show(GetErrorMessage("Odabrani dokument je storniran!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If

                        If oDocument.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                            MessageBox.Show(GetErrorMessage("Odabrani dokument je storno dokumenta " & oDocument.DOC_ZAGLAVLJE_STORNED_LABEL & "!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If

                        lblPrimka.Text = oFRM.CHOSED_NAME
                        m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID = oFRM.CHOSED_ID

                        StornDocument(oDocument)

                    End If
                End If
            End Using

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' True until the article list has been opened once. It is passed only when the list form is
    ''' first constructed.
    ''' </summary>
    Private ART_LIST_SHOW_FIRST As Boolean = True
    Private FILTER_ACTIVE As Boolean = False
    ''' <summary>
    ''' The article list form is created once and reused; later calls only reset its filter through
    ''' SetTXT_Filter. Adding articles is allowed in NEW mode, or in EDIT mode when RM_ALLOW_EDIT is
    ''' set. If the list reports ISChanged, the grid's product value list is reloaded. With a fixed
    ''' add row on top, the grid then enters edit mode on that row.
    ''' </summary>
    Private Sub OpenArticalList(Optional ByVal ExitAfterSelect As Boolean = False, Optional ByVal iSearchFild As Integer = 3, Optional ByVal sSearchTxt As String = "", Optional ByVal iArtType As Integer = 5)

        Try
            'set vars for ADD in list
            Dim bAllowAdd As Boolean
            If m_mode = EDIT_MODE.NEW Or (m_mode = EDIT_MODE.EDIT And My.Settings.RM_ALLOW_EDIT = True) Then bAllowAdd = True
            'load articals

            If m_FRM_LIST_ARTICALS Is Nothing Then
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(iArtType, False, bAllowAdd, -1, False, False, ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt, True, "", False, 2, False)
            Else
                m_FRM_LIST_ARTICALS.SetTXT_Filter(sSearchTxt, False, bAllowAdd, ExitAfterSelect, iArtType)
            End If

            m_FRM_LIST_ARTICALS.ShowDialog()

            If m_FRM_LIST_ARTICALS.ISChanged = True Then LoadProductsValueList()
            ART_LIST_SHOW_FIRST = False

            'AUTO ADD
            If Me.grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop Then
                EnterEditModeOnAddRow()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the list with search field 3 and article type 5, keeping it open after a selection.
    ''' </summary>
    Private Sub btnArticleList_Click(sender As Object, e As EventArgs) Handles btnArticleList.Click
        Try
            OpenArticalList(False, 3, "", 5)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
