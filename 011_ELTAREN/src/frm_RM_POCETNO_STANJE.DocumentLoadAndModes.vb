' Supports a stock document form with a header and a line-item grid: it loads an RM_Document into
' the controls, switches the form between modes, builds article drop-down lists, validates input,
' copies edited values back to the document and recomputes totals. The field m_mode holds the
' state: 2 is read-only, 1 is editing and 3 is a new document, and SetMode is the single place
' that sets it. LoadData fills the header, then calls SetMode(2) before filling m_ds_Stavke, so
' the grid's data source exists before rows arrive. SetMode(3) replaces m_DODUMENT with a fresh
' document. Every change to items ends in Recalculate_Document_Data, which keeps dTotal, dPDV and
' the grid caption current.
Imports DRATATO
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc

Partial Public Class frm_RM_POCETNO_STANJE
    Inherits System.Windows.Forms.Form

#Region "Properties"

#End Region


#Region "Articles"

    ''' <summary>
    ''' Handles the article list's choice event: it builds a FIN_Artical from the chosen ID, appends
    ''' a grid row filled by SetRow with the chosen count, then commits and recalculates so the new
    ''' row counts in the totals.
    ''' </summary>
    Public Sub AddArticle(ByVal iID As Integer, ByVal dCount As Double) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try
            '110716	
            Dim myArtical As New FIN_Artical(iID)
            ' AddNew is run under RepeatFixedLastRow, and the add-row mode is then set to
            ' FixedAddRowOnTop whatever it was before; only when the mode is already
            ' RepeatFixedLastRow is it left unchanged.
            If grdStavke.DisplayLayout.Override.AllowAddNew <> AllowAddNew.RepeatFixedLastRow Then
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.RepeatFixedLastRow
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, myArtical, dCount, False)
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
            Else
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, myArtical, dCount, False)
            End If
            ' The row is flagged as user-modified and committed to the bound table before the
            ' totals are summed.
            grdStavke.Rows.AddRowModifiedByUser = True
            grdStavke.UpdateData()
            Recalculate_Document_Data()
            grdStavke.Focus()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub


#End Region


#Region "Form Events"

    ''' <summary>
    ''' Leaving read-only mode 2 needs no confirmation; in any other mode every answer but OK
    ''' cancels the close.
    ''' </summary>
    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If m_mode <> 2 Then
            If MessageBox.Show(mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info",
                MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the shared colors and label styles to the panels and labels.
    ''' </summary>
    Private Sub uctrlAccount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadStaticStrings()
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_FormBackground
        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle1)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle3)
        SET_GUI_TITLE_SMALL(lblTitle4)
        SET_GUI_LABEL_LINK(lblUserCreated, False)
        SET_GUI_LABEL_VALUE(lblDateCreated, False)
        SET_GUI_LABEL_VALUE(lblSKLADISTA, False)
        SET_GUI_LABEL_VALUE(lblDocLabel, False)
        SET_GUI_LABEL_LINK(lblStornedDocument, False)
        SET_GUI_LABEL_LINK(lblStornedByDocument, False)
        SET_GUI_LABEL_LINK(lblSN, False)

        btnExcel.Visible = True
        ' BeginInvoke queues the focus step until the Load handler has returned, so the grid has
        ' been laid out before a cell is activated; this is done only in edit and new modes.
        If (m_mode = 1) Or (m_mode = 3) Then
            grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
        End If

    End Sub

    ''' <summary>
    ''' Runs only when the add row is not fixed on top; in that case it picks the first cell to edit
    ''' in the template add row from the search setting. Index 1 with codes shown selects CODE;
    ''' index 2 with bar codes shown selects ART_BAR_KOD, but only if that cell exists; anything
    ''' else selects NAZIV. For example, index 2 with no ART_BAR_KOD column falls back to NAZIV
    ''' instead of throwing on a missing cell. Errors are ignored, so focus is simply left where it
    ''' was.
    ''' </summary>
    Private Sub EnterEditModeOnAddRow()

        Try
            If grdStavke.DisplayLayout.Override.AllowAddNew <> AllowAddNew.FixedAddRowOnTop Then
                grdStavke.Focus()
                Dim blnExists As Boolean = grdStavke.Rows.TemplateAddRow.Cells.Exists("ART_BAR_KOD")
                If (varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 1) And G_Postavke_LOCAL.Show_SIFRA = True Then
                    grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("CODE")
                ElseIf (varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 2) And (G_Postavke_LOCAL.SHOW_BAR_KOD = True) And (blnExists = True) Then
                    grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("ART_BAR_KOD")
                Else
                    grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
                End If
                ' Opens the editor and then its drop-down, so the list shows at once.
                grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                grdStavke.PerformAction(UltraGridAction.EnterEditModeAndDropDown, False, False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the import button's tooltip.
    ''' </summary>
    Public Sub LoadStaticStrings()
        Try
            ttInfo.SetToolTip(btnImport, "Uvoz artikala")

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "Document"

    ''' <summary>
    ''' Displays a saved document read-only. The grid is detached and m_DODUMENT stored before
    ''' SetMode(2), which binds a new item table when band 0 has no columns; the old rows are then
    ''' cleared so none remain from an earlier document.
    ''' </summary>
    Public Sub LoadData(ByVal myDoc As RM_Document)
        Try
            ClearControls()
            grdStavke.DataSource = Nothing
            m_DODUMENT = myDoc

            SetMode(2)
            m_ds_Stavke.Rows.Clear()

            lblTitle.Text = "Početno stanje: " & m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            Me.Text = "ID: " & m_DODUMENT.DOC_ZAGLAVLJE_ID.ToString

            dtDateDocument.Value = m_DODUMENT.DATE_DOCUMENT
            lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
            lblSN.Text = m_DODUMENT.SERVISNI_NALOG_LABEL

            lblStornedByDocument.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL
            lblStornedDocument.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_LABEL

            txtDescription.Text = m_DODUMENT.DESCRIPTION

            lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            ' An empty document label is shown as "-" and overrides the assignment above.
            If m_DODUMENT.DOC_ZAGLAVLJE_LABEL = "" Then
                lblDocLabel.Text = "-"
            Else
                lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            End If

            lblUserCreated.Text = m_DODUMENT.USER_CREATED
            lblDateCreated.Text = DateToString(m_DODUMENT.DATE_CREATED, False)


            '110716
            If Not m_DODUMENT.dtStavke Is Nothing Then
                ' After the rows are loaded and totals computed, AcceptChanges marks every loaded
                ' row as Unchanged, so later edits show up as row changes in the table.
                Load_DT_WITH_DB_DATA(m_ds_Stavke, m_DODUMENT.dtStavke, 0.0, 1)
                Recalculate_Document_Data()
                grdStavke.UpdateData()
                m_ds_Stavke.AcceptChanges()
            End If

            ' Copies each cost row field by field (SDZ_ID to ID, SDZ_OPIS to OPIS, SDZ_PRICE to
            ' PRICE) and marks it not deleted. Each row has its own Try, so a row that fails shows
            ' its error and the loop goes on with the next.
            If Not m_DODUMENT.dtZavisniTroskovi Is Nothing Then
                Dim I As Integer
                Dim iRow As DataRow

                For I = 0 To m_DODUMENT.dtZavisniTroskovi.Rows.Count - 1
                    Try
                        iRow = m_ds_ZavisniTroskovi.Rows.Add()

                        iRow.Item("ID") = GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(I), "SDZ_ID")
                        iRow.Item("OPIS") = GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(I), "SDZ_OPIS")
                        iRow.Item("PRICE") = GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(I), "SDZ_PRICE")

                        iRow.Item("DELETED") = False
                        iRow.Item("DELETE") = "BRIŠI"
                    Catch ex As Exception
                        Call SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
                Recalculate_Document_Data()
                grdStavke.UpdateData()
            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the two article drop-down lists only when value lists are enabled or a new document
    ''' is being entered. The global G_Articles table is read from the database when it is empty or
    ''' when isArticleupdated is True. The lists are rebuilt in the same cases, or when they do not
    ''' exist yet; otherwise the cached m_Articals and m_Sifra are kept.
    ''' </summary>
    Public Sub CreateArticalValueList(ByVal isArticleupdated As Boolean)

        Try
            If G_Postavke_LOCAL.USE_VALUE_LISTS = False And m_mode <> 3 Then Exit Sub

            Dim I As Integer

            If (G_Articles Is Nothing) Or isArticleupdated = True Then
                Dim cmpDAL_DB_FINANCE As New DAL_DB_FINANCE(G_ConString)
                G_Articles = cmpDAL_DB_FINANCE.FIN_ARTIKLI_GetAll
            End If

            If (isArticleupdated = True) Or (m_Articals Is Nothing) Then
                m_Articals = New Infragistics.Win.ValueList()
                m_Sifra = New Infragistics.Win.ValueList()
                For I = 0 To G_Articles.Rows.Count - 1
                    ' Only rows that are active and not flagged ART_IS_USLUGA are added. Each such
                    ' article goes into both lists with the same BASE_IMPUT value built from
                    ' ART_ID, shown by name in one list and by code in the other; for example,
                    ' article 5 appears under its name and under its code.
                    If G_Articles.Rows(I).Item("ART_ACTIVE") And Not G_Articles.Rows(I).Item("ART_IS_USLUGA") Then
                        m_Articals.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_Articles.Rows(I), "ART_ID"))), CStr(G_Articles.Rows(I).Item("ART_NAZIV")))
                        m_Sifra.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_Articles.Rows(I), "ART_ID"))), CStr(G_Articles.Rows(I).Item("ART_SIFRA")))
                    End If
                Next
                ' Both lists are sorted ascending by their display text.
                m_Sifra.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                m_Articals.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Binds NAZIV to the name list and CODE to the code list with DropDownValidate, so entered
    ''' text is checked against the list items. Layout lists named ARTIKLI and SIFRE are removed
    ''' first if present.
    ''' </summary>
    Public Sub SetValueListsToColumns()
        ' Value lists are used only when USE_VALUE_LISTS is on or a new document is being
        ' entered (mode 3). The check sits before Try, so Finally resumes synchronization
        ' and ends the update only after they were begun.
        If G_Postavke_LOCAL.USE_VALUE_LISTS = False And m_mode <> 3 Then Exit Sub
        Try
            grdStavke.BeginUpdate()
            grdStavke.SuspendRowSynchronization()

            ' Passing False reuses the cached lists, so the database is read only when the lists
            ' are first built.
            CreateArticalValueList(False)

            If grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
            If grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")

            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = m_Articals
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = m_Sifra
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        Finally
            grdStavke.ResumeRowSynchronization()
            grdStavke.EndUpdate()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the header inputs and both row tables into m_DODUMENT.
    ''' </summary>
    Public Sub SetData()
        Try
            ' A new document (mode 3) is stamped with the current user and time as the creator.
            If m_mode = 3 Then
                m_DODUMENT.USR_ID_CREATED = G_Korisnik_Logged.ID
                m_DODUMENT.DATE_CREATED = Now
            End If
            m_DODUMENT.DATE_DOCUMENT = CDate(dtDateDocument.Value)


            m_DODUMENT.DESCRIPTION = txtDescription.Text

            m_DODUMENT.dtImputStavke = m_ds_Stavke
            m_DODUMENT.dtImputZavisniTroskovi = m_ds_ZavisniTroskovi

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first that fails, moving focus to the
    ''' related control. A locked document fails with no message, because the message box shows only
    ''' when strErrorMsg is set. The row count comes from the grid, whose view filters out rows
    ''' flagged DELETED.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim blnResult As Boolean = True
            Dim strErrorMsg As String = ""

            If IsDodumentLocked(m_DODUMENT) Then
                dtDateDocument.Focus()
                blnResult = False

            ElseIf grdStavke.Rows.Count = 0 Then
                strErrorMsg = "Izdatnica treba imati barem jednu stavku!"
                grdStavke.Focus()
                blnResult = False
            ElseIf Check_DBNULL(dtDateDocument.Value) Is Nothing Then
                strErrorMsg = "Unesite datum dokumenta!"
                dtDateDocument.Focus()
                blnResult = False

            ElseIf (m_DODUMENT.SKLADISTE_ID = 0) Then
                strErrorMsg = "Unesite skladište!"
                btnListaSkladista.Focus()
                blnResult = False
            Else
                Dim I As Integer

                ' Rejects the first item whose OPIS is longer than 1000 characters; for a
                ' 1200-character description the message ends in "1200 / 1000" and that cell is
                ' selected.
                For I = 0 To grdStavke.Rows.Count - 1
                    If grdStavke.Rows(I).Cells("OPIS").Value.ToString.Length > 1000 Then
                        strErrorMsg = "Opis stavke prešao maksimalni broj karaktera!"
                        strErrorMsg = strErrorMsg & ControlChars.NewLine & grdStavke.Rows(I).Cells("OPIS").Value.ToString.Length.ToString & " / 1000"
                        grdStavke.Rows(I).Cells("OPIS").Selected = True
                        blnResult = False
                        Exit For
                    End If
                Next

            End If


            If blnResult = False And strErrorMsg <> "" Then
                MessageBox.Show(strErrorMsg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                SendKeys.Send("{ENTER}")
            End If

            Return blnResult
        Catch ex As Exception
            ' Any exception during validation counts as a failed check.
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Resets the header controls and sets the document date to the current time.
    ''' </summary>
    Public Sub ClearControls()
        txtDescription.Text = ""
        lblDocLabel.Text = ""
        lblUserCreated.Text = ""
        lblSKLADISTA.Text = ""
        lblDateCreated.Text = ""
        dtDateDocument.Value = Now
    End Sub

    ''' <summary>
    ''' Sets the warehouse name and ID; ValidateFields refuses an ID of 0.
    ''' </summary>
    Public Sub SetSkladiste(ByVal iID As Integer)
        Try
            m_DODUMENT.SKLADISTE_NAME = GetSkladisteName_BySklad_ID(iID)
            m_DODUMENT.SKLADISTE_ID = iID
            lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

#End Region

#Region "LIST"

    ''' <summary>
    ''' m_mode is set before the Try, so the new mode holds even if the layout steps below throw.
    ''' The item table is created only once, when band 0 has no columns, and is shown through a
    ''' DataView filtered on DELETED=FALSE. Rows flagged deleted therefore stay in the table but
    ''' drop out of the grid.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        m_mode = mode
        Try
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then

                m_ds_Stavke = CreateStavke_DataSource()

                Dim bsStavke As New DataView(m_ds_Stavke)
                bsStavke.RowFilter = "DELETED=FALSE"
                grdStavke.DataSource = bsStavke
            End If

            ' Mode 3 binds the value lists while m_mode is already 3, so their mode check passes,
            ' and then replaces m_DODUMENT with a new document. Modes other than 1, 2 and 3 change
            ' only the grid appearance and the totals.
            If mode = 3 Then
                ClearControls()
                SetValueListsToColumns()
                m_DODUMENT = New RM_Document()
                m_DODUMENT.DOCUMENT_ID = 6
                lblTitle.Text = "Unos početnog stanja skladišta"
                m_ds_Stavke.Rows.Clear()
                Call SetGUI_EditMode()
            ElseIf mode = 1 Then
                Call SetGUI_EditMode()
            ElseIf mode = 2 Then
                Call SetGUI_ReadOnlyMode()
            End If

            SetDataGridAppearence_STAVKE() '170616

            Call Recalculate_Document_Data()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows pan4 and narrows the split container by its width plus a 5-pixel gap, hides the save
    ''' controls and disables header editing.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        CancelToolStripMenuItem.Enabled = False

        SplitContainer1.Size = New Size(panMain.Width - pan4.Width - 5, panMain.Height)

        pan4.Visible = True

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True
        btnListaSkladista.Visible = False
        btnSNList.Visible = False


        SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
        SET_GUI_TEXTBOX(txtDescription, False, False, False)

        'UltraLabel-i
        lblSKLADISTA.Width = lblDocLabel.Width
        lblSN.Width = lblDocLabel.Width
    End Sub

    ''' <summary>
    ''' Closes any open cell editor before the layout changes, then shows the save and cancel
    ''' buttons.
    ''' </summary>
    Public Sub SetGUI_EditMode()

        grdStavke.PerformAction(UltraGridAction.ExitEditMode)

        CancelToolStripMenuItem.Enabled = True
        SplitContainer1.Size = panMain.Size

        pan4.Visible = False

        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False
        btnSNList.Visible = True

        If My.Settings.RM_ALLOW_EDIT Or (m_mode = 3) Then
            btnListaSkladista.Visible = True

            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, True)
            SET_GUI_TEXTBOX(txtDescription, True, False, False)
            lblSKLADISTA.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
        Else
            btnListaSkladista.Visible = False
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
            SET_GUI_TEXTBOX(txtDescription, True, False, False)
            lblSKLADISTA.Width = lblDocLabel.Width
        End If

        ' This block sets the warehouse button's visibility and the label width again, overriding
        ' the branch above. The button therefore shows only in mode 3 whatever RM_ALLOW_EDIT says,
        ' while RM_ALLOW_EDIT still decides whether the date can be edited.
        If m_mode = 3 Then
            btnListaSkladista.Visible = True
            lblSKLADISTA.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
        Else
            btnListaSkladista.Visible = False
            lblSKLADISTA.Width = lblDocLabel.Width
        End If

        lblSN.Width = lblDocLabel.Width - btnSNList.Width - 5

    End Sub

    ''' <summary>
    ''' Commits any pending cell edit, then sums over the whole table, not the filtered view, which
    ''' is why the DELETED flag is checked on each row. dPDV adds TOTAL*PDV/100 per row. For
    ''' example, rows of 100 at 25 and 50 at 17 give dTotal 150 and dPDV 25 + 8.5 = 33.5. Rounding
    ''' to 2 decimals is applied once, to the sums.
    ''' </summary>
    Public Sub Recalculate_Document_Data()
        Try
            grdStavke.UpdateData()

            dTotal = 0.0
            dPDV = 0.0

            Dim I As Integer
            For I = 0 To m_ds_Stavke.Rows.Count - 1
                If Not GetValue(m_ds_Stavke.Rows(I), "DELETED") Then
                    dTotal = dTotal + GetValue(m_ds_Stavke.Rows(I), "TOTAL")
                    dPDV = dPDV + (GetValue(m_ds_Stavke.Rows(I), "TOTAL") * GetValue(m_ds_Stavke.Rows(I), "PDV")) / 100
                End If
            Next

            dTotal = Math.Round(dTotal, 2)
            dPDV = Math.Round(dPDV, 2)
            ' The caption counts the rows the grid currently shows, leaving out group-by rows.
            grdStavke.Text = "Broj stavki u listi: " & (grdStavke.Rows.GetFilteredInNonGroupByRows.Length).ToString
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

End Class
