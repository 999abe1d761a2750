' Manages the data side of a document-entry form: it builds the item table behind grdStavke,
' switches the form between new, edit and read-only layouts, copies the header fields into
' m_DODUMENT, validates before saving and recomputes row and document totals. SetMode is the entry
' point. It makes sure the item table exists and is bound through a DataView that hides rows
' flagged DELETED. For mode 3 it also clears everything and starts a fresh RM_Document. Picking
' from the NAZIV or CODE drop-down fires AfterCellListCloseUp, which loads the article into the
' row through SetRow and then refreshes the sums with Recalculate_Document_Data; while SetRow has
' IsBussy set, that handler returns at once.
Imports DRATATO
Imports System.Math
Imports Infragistics.Win
Imports System.Data.SqlClient
Partial Public Class frm_RM_ODJAVA_KOMISIJE
    Inherits System.Windows.Forms.Form

#Region "Global"

#End Region

#Region "Set Value List"

    ''' <summary>
    ''' The item table is created only when the grid has no columns yet, so an already bound table
    ''' and its rows are kept. The three rabat columns are added without a type when the created
    ''' table lacks VP_IZNOS_RABAT.
    ''' </summary>
    Public Sub LoadProductsValueList()
        Try
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_ds_Stavke = CreateStavke_DataSource()
                If Not m_ds_Stavke.Columns.Contains("VP_IZNOS_RABAT") Then
                    m_ds_Stavke.Columns.Add("VP_RABAT")
                    m_ds_Stavke.Columns.Add("VP_IZNOS_RABAT")
                    m_ds_Stavke.Columns.Add("NABAVA_IZNOS_RABAT")
                End If
            End If
            ' The view is rebuilt and rebound on every call, so rows whose DELETED is True stay in
            ' m_ds_Stavke but are not shown in the grid.
            oDV = New DataView(m_ds_Stavke)
            oDV.RowFilter = "DELETED=FALSE"
            grdStavke.DataSource = oDV

            ' With this local setting on, the grid is still bound, but the NAZIV and CODE columns
            ' get no drop-down lists.
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then Return
            CreateValueList()
            ' Any lists named ARTIKLI or SIFRE already on the layout are removed before the
            ' columns are given m_Articals and m_Sifra.
            If grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
            If grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")
            ' grdStavke_AfterCellListCloseUp later reads the chosen item back from whichever of
            ' these two lists belongs to the edited column.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = m_Articals

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = m_Sifra
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region
#Region "Set Data/Get Data"
    ''' <summary>
    ''' Copies the header controls into m_DODUMENT, hands it the item table itself, then sets PRICE
    ''' from the grid rows. The partner date goes through Check_DBNULL because ClearControls sets it
    ''' to DBNull.
    ''' </summary>
    Public Sub SetData()
        Try
            ' A new document (mode 3) is stamped with the current user and time as the creator.
            If m_mode = EDIT_MODE.NEW Then
                m_DODUMENT.USR_ID_CREATED = G_Korisnik_Logged.ID
                m_DODUMENT.DATE_CREATED = Now()
            End If
            m_DODUMENT.DATE_DOCUMENT = dtDateDocument.Value
            m_DODUMENT.DATE_PARTNER_DOCUMENT = Check_DBNULL(dtDateDobavljac.Value)
            m_DODUMENT.PARTNER_DOCUMENT_NAZIV = txtDobavljacLabel.Text
            m_DODUMENT.DESCRIPTION = txtDescription.Text
            m_DODUMENT.dtImputStavke = m_ds_Stavke
            SetDocumentTotalPrice()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sums PRICE_TOT times QUANTITY over grid rows not flagged DELETED. For example, rows of 10 x
    ''' -1 and 5 x -2 give PRICE -20. Unlike Recalculate_Document_Data, it reads grid rows rather
    ''' than table rows and does not round.
    ''' </summary>
    Public Sub SetDocumentTotalPrice()
        Try
            Dim dTotal As Double = 0
            Dim i As Integer
            For i = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then
                    dTotal += GetValue(grdStavke.Rows(i), "PRICE_TOT") * GetValue(grdStavke.Rows(i), "QUANTITY")
                End If
            Next
            m_DODUMENT.PRICE = dTotal
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Checks run in a fixed order and only the first failure is reported: the lock, at least one
    ''' row, a document date, SKLADISTE_ID, a company or contact, then the 1000-character OPIS
    ''' limit. The matching control gets focus.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim isvalid As Boolean = True
            Dim sMsg As String = ""

            'provjeravamo da li je doument zakljucen ako nije nemoguce je napraviti izmjene u postojecim izdatnicama
            If IsDodumentLocked(m_DODUMENT) Then
                ' A locked document fails here without any message from this method; only the date
                ' field gets focus.
                dtDateDocument.Focus()
                Return False
            End If


            ' Rows.Count counts grid rows, which the bound view already limits to rows whose
            ' DELETED is False.
            If grdStavke.Rows.Count = 0 Then
                sMsg = "Izdatnica treba imati barem jednu stavku!"
                grdStavke.Focus()
                isvalid = False
            ElseIf Check_DBNULL(dtDateDocument.Value) Is Nothing Then
                sMsg = "Unesite datum izdatnice!"
                dtDateDocument.Focus()
                isvalid = False
            ElseIf m_DODUMENT.SKLADISTE_ID = 0 Then
                sMsg = "Unesite skladište!"
                btnListComp.Focus()
                isvalid = False
            ElseIf m_DODUMENT.COMPANY_ID = 0 And m_DODUMENT.CONTACT_ID.Equals(Nothing) Then
                sMsg = "Unesite firmu ili kontakt!"
                btnListComp.Focus()
                isvalid = False
            Else
                'APSOLUTNO IMPORTANTNO - vrlo cesto se desava da se kopira iz worda ili excela u opis stavke
                'dugacki tekst ili prored teskt tako da ima preko 1000 karaktera a ne mogu se vidjeti na izdatnici.
                'zato to se mora kontrolisati i iluminirati
                For i = 0 To grdStavke.Rows.Count - 1
                    ' The loop stops at the first row over the limit, so the message shows that
                    ' row's length, for example 1250 / 1000, and selects its OPIS cell.
                    If grdStavke.Rows(i).Cells("OPIS").Value.ToString.Length > 1000 Then
                        sMsg = "Opis stavke prešao maksimalni broj karaktera!"
                        sMsg &= vbNewLine & grdStavke.Rows(i).Cells("OPIS").Value.ToString.Length.ToString & " / 1000"
                        grdStavke.Rows(i).Cells("OPIS").Selected = True
                        isvalid = False
                        Exit For
                    End If
                Next
            End If
            ' Every failing branch above sets sMsg, so the box appears for each of them; an ENTER
            ' keystroke is then queued to the focused control.
            If Not isvalid And sMsg <> "" Then
                MessageBox.Show(sMsg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Windows.Forms.SendKeys.Send("{ENTER}")
            End If
            Return isvalid
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function
#End Region
#Region "Clear Controls"
    ''' <summary>
    ''' Resets only the header controls; the item table, m_DODUMENT and lblContact are left as they
    ''' are. The document date restarts at the current time and the partner date is emptied.
    ''' </summary>
    Public Sub ClearControls()

        txtDescription.Text = ""
        lblDocLabel.Text = ""
        lblUserCreated.Text = ""
        lblSKLADISTA.Text = ""
        lblCompany.Text = ""
        lblDateCreated.Text = ""
        dtDateDocument.Value = Now()
        dtDateDobavljac.Value = DBNull.Value

    End Sub
#End Region
#Region "Set Mode"
    ''' <summary>
    ''' The mode is stored first so that SetGUI_EditMode, reached from the branches below, can test
    ''' m_mode for 3.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        m_mode = mode
        Try
            ' This is the same guard as in LoadProductsValueList, but here the view is bound only
            ' when the table is newly created.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_ds_Stavke = CreateStavke_DataSource()
                If Not m_ds_Stavke.Columns.Contains("VP_IZNOS_RABAT") Then
                    m_ds_Stavke.Columns.Add("VP_RABAT")
                    m_ds_Stavke.Columns.Add("VP_IZNOS_RABAT")
                    m_ds_Stavke.Columns.Add("NABAVA_IZNOS_RABAT")
                End If
                oDV = New DataView(m_ds_Stavke)
                oDV.RowFilter = "DELETED=FALSE"
                grdStavke.DataSource = oDV
            End If

            ' Mode 3 rebinds through LoadProductsValueList, clears the header and rows, and starts
            ' a new RM_Document with DOCUMENT_ID 10. Modes 1 and 2 keep the current document and
            ' rows. Any other value only refreshes the grid look and totals.
            If mode = 3 Then
                LoadProductsValueList()
                ClearControls()
                m_DODUMENT = New RM_Document
                m_DODUMENT.DOCUMENT_ID = 10
                lblTitle.Text = "Unos dokumenta 'Odjava komisije'"
                ' Clearing the table also empties the bound grid, so a new document fails
                ' ValidateFields until a row is added.
                m_ds_Stavke.Rows.Clear()
                SetGUI_EditMode()

            ElseIf mode = 1 Then
                SetGUI_EditMode()

            ElseIf mode = 2 Then
                SetGUI_ReadOnlyMode()
            End If
            ' Runs for every mode, so the grid appearance and totals match whatever rows are
            ' loaded.
            SetDataGridAppearence_STAVKE()
            Recalculate_Document_Data()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region
#Region "Gui Mode"
    ''' <summary>
    ''' Shows pan4 and shrinks the split container to leave room for it. It hides the save, cancel
    ''' and list buttons, locks the date and text inputs, and widens the labels to the full
    ''' lblDocLabel width, since no list buttons sit beside them.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        CancelToolStripMenuItem.Enabled = False
        SplitContainer1.Size = New Size(panMain.Width - pan4.Width - 5, panMain.Height)
        pan4.Visible = True
        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True
        btnListComp.Visible = False
        btnListContacts.Visible = False
        btnListaSkladista.Visible = False
        SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateDobavljac, False)
        SET_GUI_TEXTBOX(txtDobavljacLabel, False, False, False)
        SET_GUI_TEXTBOX(txtDescription, False, False, False)

        lblSKLADISTA.Width = lblDocLabel.Width
        lblCompany.Width = lblDocLabel.Width
        lblContact.Width = lblDocLabel.Width

    End Sub
    Public Sub SetGUI_EditMode()
        ' The row being edited is committed first, so a pending cell value reaches the table
        ' before the layout changes.
        grdStavke.PerformAction(UltraWinGrid.UltraGridAction.CommitRow)
        CancelToolStripMenuItem.Enabled = True
        SplitContainer1.Size = panMain.Size
        pan4.Visible = False
        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False

        ' With RM_ALLOW_EDIT off, an existing document keeps only its description editable; a new
        ' document (m_mode 3) is always fully editable.
        If My.Settings.RM_ALLOW_EDIT Or m_mode = 3 Then
            btnListComp.Visible = True
            btnListContacts.Visible = True
            btnListaSkladista.Visible = True
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, True)
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDobavljac, True)
            SET_GUI_TEXTBOX(txtDobavljacLabel, True, False, False)
            SET_GUI_TEXTBOX(txtDescription, True, False, False)

            lblSKLADISTA.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
            lblCompany.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
            lblContact.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
        Else

            btnListComp.Visible = False
            btnListContacts.Visible = False
            btnListaSkladista.Visible = False
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDobavljac, False)
            SET_GUI_TEXTBOX(txtDobavljacLabel, False, False, False)
            SET_GUI_TEXTBOX(txtDescription, True, False, False)

            lblSKLADISTA.Width = lblDocLabel.Width
            lblCompany.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
            lblContact.Width = lblDocLabel.Width - btnListaSkladista.Width - 5

        End If
        ' This block overrides the warehouse button setting above. The button is shown only for a
        ' new document, and the label then narrows by the button width plus 5 pixels.
        If m_mode = 3 Then
            btnListaSkladista.Visible = True
            lblSKLADISTA.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
        Else
            btnListaSkladista.Visible = False
            lblSKLADISTA.Width = lblDocLabel.Width
        End If
    End Sub
#End Region
#Region "RECALCULATE"
    ''' <summary>
    ''' Pushes pending grid edits into the table, then sums TOTAL and its PDV share over table rows
    ''' not flagged DELETED, rounding both to 2 places. For example, TOTAL -100 with PDV 17 adds -17
    ''' to dPDV.
    ''' </summary>
    Public Sub Recalculate_Document_Data()
        Try
            grdStavke.UpdateData()
            dTotal = 0
            dPDV = 0
            Dim i As Integer
            For i = 0 To m_ds_Stavke.Rows.Count - 1
                If Not GetValue(m_ds_Stavke.Rows(i), "DELETED") Then
                    dTotal += GetValue(m_ds_Stavke.Rows(i), "TOTAL")
                    dPDV += (GetValue(m_ds_Stavke.Rows(i), "TOTAL") * GetValue(m_ds_Stavke.Rows(i), "PDV")) / 100
                End If
            Next
            dTotal = Math.Round(dTotal, 2)
            dPDV = Math.Round(dPDV, 2)

            ' The caption shows how many rows the grid currently displays after its own filters.
            grdStavke.Text = "Broj stavki u listi: " & grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
#End Region
#Region "ADD/EDIT ROW"
    ''' <summary>
    ''' Fills the row from the article when one is given, puts defaults into empty price fields,
    ''' then derives the dependent prices. QUANTITY is stored as the negative of dCount, so the
    ''' default 1 gives -1.
    ''' </summary>
    Public Sub SetRow(ByVal oRow As UltraWinGrid.UltraGridRow, ByVal oArticle As FIN_Artical, ByVal bMarza As Boolean, ByVal bProdajna As Boolean, Optional ByVal dCount As Double = 1)
        Try
            IsBussy = True
            If oArticle IsNot Nothing Then
                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("PRICE").Value = oArticle.PRICE_NABAVA
                oRow.Cells("PRICE_JED_PRODAJNI").Value = oArticle.PRICE
                oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = oArticle.MPC
                oRow.Cells("QUANTITY").Value = -dCount
                oRow.Cells("QUANTITY_SKL").Value = oArticle.ART_COUNT_ON_SKLADISTE
                oRow.Cells("RABAT").Value = 0
                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID
                oRow.Cells("PN").Value = oArticle.POVRATNA_NAKNADA
                ' An article without its own description uses its name as the item description.
                If oArticle.OPIS.Trim = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If
                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"
            End If

            ' These defaults also run when oArticle is Nothing; in that case only they and the
            ' calculations below change the row.
            If oRow.Cells("RABAT").Text = "" Then oRow.Cells("RABAT").Value = 0
            If oRow.Cells("MARZA").Text = "" Then oRow.Cells("MARZA").Value = 0
            If oRow.Cells("QUANTITY").Text = "" Then oRow.Cells("QUANTITY").Value = 1
            If oRow.Cells("PRICE").Text = "" Then oRow.Cells("PRICE").Value = 0
            If oRow.Cells("PRICE_ZAV").Text = "" Then oRow.Cells("PRICE_ZAV").Value = 0

            ' Example: PRICE 10 with RABAT 20 gives PRICE_RABAT 8; with PRICE_ZAV 1.5, PRICE_TOT
            ' is 9.5.
            oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE").Value * (1 - (oRow.Cells("RABAT").Value / 100))
            oRow.Cells("PRICE_TOT").Value = oRow.Cells("PRICE_RABAT").Value + oRow.Cells("PRICE_ZAV").Value

            ' bProdajna derives MARZA from the selling price. bMarza instead derives the selling
            ' price from MARZA; otherwise MARZA is recomputed from the selling price. For example,
            ' PRICE_TOT 8 and a selling price of 10 give MARZA 25.
            If bProdajna Then oRow.Cells("MARZA").Value = ((oRow.Cells("PRICE_JED_PRODAJNI").Value / oRow.Cells("PRICE_TOT").Value) * 100) - 100
            If bMarza Then oRow.Cells("PRICE_JED_PRODAJNI").Value = oRow.Cells("PRICE_TOT").Value * (1 + (oRow.Cells("MARZA").Value / 100)) Else oRow.Cells("MARZA").Value = ((oRow.Cells("PRICE_JED_PRODAJNI").Value / oRow.Cells("PRICE_TOT").Value) * 100) - 100

            ' RED is set only on rows that have none, using the grid row count at that moment.
            If oRow.Cells("RED").Text = "" Then oRow.Cells("RED").Value = grdStavke.Rows.Count
            ' With the negative QUANTITY from above, TOTAL and TOTAL_ZAV come out negative, for
            ' example 9.5 x -1 = -9.5.
            oRow.Cells("TOTAL").Value = oRow.Cells("PRICE_TOT").Value * oRow.Cells("QUANTITY").Value
            oRow.Cells("TOTAL_ZAV").Value = oRow.Cells("PRICE_ZAV").Value * oRow.Cells("QUANTITY").Value

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        ' The flag is reset outside the Try, so it is cleared even when a calculation throws and
        ' the error is shown.
        IsBussy = False
    End Sub
#End Region
#Region "Create DataSources"

    ''' <summary>
    ''' Builds an empty table of ID, NAZIV, OPIS and PRICE plus the DELETED flag and the DELETE text
    ''' column. DELETED defaults to False, so a new row starts undeleted.
    ''' </summary>
    Public Function CreateZavisniTrosak_DataSource() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("NAZIV", GetType(String))
        dt.Columns.Add("OPIS", GetType(String))
        dt.Columns.Add("PRICE", GetType(Double))
        dt.Columns.Add("DELETED", GetType(Boolean))
        dt.Columns.Add("DELETE", GetType(String))
        dt.Columns("DELETED").DefaultValue = False
        Return dt
    End Function
#End Region
#Region "GRID stavke  Events"
    Private Sub grdStavke_AfterCellListCloseUp(ByVal sender As Object, ByVal e As UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        ' Ignored while SetRow is writing cells.
        If IsBussy Then Return

        Dim oRow As UltraWinGrid.UltraGridRow = e.Cell.Row
        Dim idValue As Integer
        Dim oArticle As FIN_Artical = Nothing
        Dim di As BASE_IMPUT
        Dim bValue As Integer
        Dim List As Infragistics.Win.IValueList
        List = e.Cell.Column.ValueList
        ' A list choice is looked up by the cell text, and an ID of 0 leaves oArticle as Nothing,
        ' so SetRow only recalculates the row. Text that is not in the list is kept as the row's
        ' OPIS, and nothing is recalculated.
        If List.SelectedItemIndex > -1 Then

            di = List.GetValue(e.Cell.Text, bValue)
            If di Is Nothing Then Return
            idValue = di.ID
            'NAVEDENI ART i SIFRA DOLAZE IZ VALUE LISTI
            If idValue <> 0 Then oArticle = New FIN_Artical(idValue, m_DODUMENT.SKLADISTE_ID)
        ElseIf List.SelectedItemIndex = -1 Then
            oRow.Cells("OPIS").Value = e.Cell.Text
            Return
        End If
        List = Nothing
        ' Always called with bMarza and bProdajna False, so MARZA is recomputed from the selling
        ' price; when an article was found, QUANTITY becomes -1.
        SetRow(oRow, oArticle, False, False, 1)
        Recalculate_Document_Data()
        grdStavke.Focus()
    End Sub
#End Region
End Class
