' Drives the item grid, dependent-cost split, validation and screen modes for the RM_Document held
' in m_DODUMENT. SetMode is the entry point: it binds grdStavke to m_ds_Stavke through a view that
' hides rows flagged DELETED, starts a fresh document in mode 3, switches the GUI and recalculates
' totals. RedistributeZvisniTrosak spreads the summed PRICE of m_ds_ZavisniTroskovi over the grid
' rows, and IS_ZvisniTrosak_Redistributed checks that split. SetData and ValidateFields copy and
' check the form state against m_DODUMENT, whose warehouse fields are filled by SetSkladiste.
Imports DRATATO
Imports DRATATO.mod_Global
Imports Infragistics
Imports Infragistics.Win.UltraWinGrid


Partial Public Class frm_RM_MEDUSKLADISNICA_ORIG
    Inherits System.Windows.Forms.Form

#Region "PRIVATE_VARIABLES"

#End Region

#Region "CUSTOM_FUNCTIONS"
    ''' <summary>
    ''' Value lists are built before binding, and CreateValueList runs again after binding.
    ''' m_ds_Stavke is only recreated while the grid has no columns, so existing rows survive a
    ''' reload.
    ''' </summary>
    Public Sub LoadProductsValueList()

        Try
            CreateValueList()
            CreateZavisniTrosak_DataSource()

            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_ds_Stavke = CreateStavke_DataSource()
            End If

            ' The view hides rows flagged DELETED, but they stay in m_ds_Stavke, the table SetData
            ' hands to m_DODUMENT.
            Dim dv As New DataView(m_ds_Stavke)
            dv.RowFilter = "DELETED=FALSE"
            grdStavke.DataSource = dv

            CreateValueList()
            ' When this setting is True the branch is empty, so NAZIV, CODE and ART_BAR_KOD keep
            ' whatever editor they already had.
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then

            Else
                ' Any list already registered under these keys is dropped before the columns are
                ' given the current m_Articals, m_Sifra and m_Barcode.
                If grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
                End If
                If grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")
                End If
                If grdStavke.DisplayLayout.ValueLists.Exists("ART_BAR_KOD") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("ART_BAR_KOD")
                End If

                ' DropDownValidate only accepts values that are present in the attached list.
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = m_Articals
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = m_Sifra
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Style = Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").ValueList = m_Barcode
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Splits the dependent-cost total over the rows in proportion to each row's discounted value.
    ''' Example: costs 10 and 5 give 15; row A is 100 at 10% off times 2 = 180, and row B is 50
    ''' times 1 = 50, so the total is 230. A gets round(180/230*15) = 11.74, or 5.87 per unit. B,
    ''' the last row, gets the remainder 3.26.
    ''' </summary>
    Public Sub RedistributeZvisniTrosak()
        Try

            Dim I As Integer

            ' dInitVrProd is the sum of price after discount times quantity over every row that is
            ' not deleted. It is the denominator for every share.
            Dim zTrosak As Double = 0, dInitVrProd As Double = 0
            Dim iQnt As Double = 0, curSumZavisniTrosak As Double = 0, curArtZavisniTrosak As Double = 0

            If Not m_ds_ZavisniTroskovi Is Nothing Then
                For I = 0 To m_ds_ZavisniTroskovi.Rows.Count - 1
                    ' Cost rows flagged DELETED do not count towards the total being distributed.
                    If Not GetValue(m_ds_ZavisniTroskovi.Rows(I), "DELETED") Then
                        zTrosak = zTrosak + GetValue(m_ds_ZavisniTroskovi.Rows(I), "PRICE")
                    End If
                Next
            End If

            For I = 0 To grdStavke.Rows.Count - 1
                If Not CType(GetValue(grdStavke.Rows(I), "DELETED"), Boolean) Then
                    dInitVrProd += (grdStavke.Rows(I).Cells("PRICE_JED_PRODAJNI").Value * (1 - (grdStavke.Rows(I).Cells("RABAT").Value / 100))) * grdStavke.Rows(I).Cells("QUANTITY").Value
                End If
            Next

            For I = 0 To grdStavke.Rows.Count - 1
                If Not CType(GetValue(grdStavke.Rows(I), "DELETED"), Boolean) Then
                    ' Every row except the last gets its own rounded share. The last row absorbs
                    ' the rounding difference, so the TOTAL_ZAV values add up exactly to zTrosak.
                    If I <> grdStavke.Rows.Count - 1 Then
                        curArtZavisniTrosak = Math.Round(grdStavke.Rows(I).Cells("PRICE_JED_PRODAJNI").Value * (1 - (grdStavke.Rows(I).Cells("RABAT").Value / 100)) * grdStavke.Rows(I).Cells("QUANTITY").Value, 2)
                        curArtZavisniTrosak = Math.Round(curArtZavisniTrosak / dInitVrProd * zTrosak, 2)

                        grdStavke.Rows(I).Cells("TOTAL_ZAV").Value = curArtZavisniTrosak
                        curSumZavisniTrosak += curArtZavisniTrosak
                        'calculate new price
                        curArtZavisniTrosak = Math.Round(curArtZavisniTrosak / grdStavke.Rows(I).Cells("QUANTITY").Value, 2)
                        grdStavke.Rows(I).Cells("PRICE_ZAV").Value = curArtZavisniTrosak
                    Else
                        'last item set difference
                        grdStavke.Rows(I).Cells("TOTAL_ZAV").Value = zTrosak - curSumZavisniTrosak
                        grdStavke.Rows(I).Cells("PRICE_ZAV").Value = Math.Round((zTrosak - curSumZavisniTrosak) / grdStavke.Rows(I).Cells("QUANTITY").Value, 2)
                    End If
                End If
            Next

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the cost total the same way RedistributeZvisniTrosak does, then compares it at two
    ''' decimals with the sum of PRICE_ZAV*QUANTITY, not with TOTAL_ZAV. Because PRICE_ZAV is
    ''' rounded per unit, 11.74 over 3 units gives 3.91*3 = 11.73, and the check fails. As a side
    ''' effect it also writes the document PRICE.
    ''' </summary>
    Public Function IS_ZvisniTrosak_Redistributed() As Boolean
        Try

            Dim I As Integer

            Dim TOTAL As Double = 0, zTrosak As Double = 0
            Dim iQnt As Double = 0, curZavisniTrosak As Double = 0

            If Not m_ds_ZavisniTroskovi Is Nothing Then
                For I = 0 To m_ds_ZavisniTroskovi.Rows.Count - 1
                    If Not GetValue(m_ds_ZavisniTroskovi.Rows(I), "DELETED") Then
                        zTrosak = zTrosak + GetValue(m_ds_ZavisniTroskovi.Rows(I), "PRICE")
                    End If
                Next
            End If

            For I = 0 To grdStavke.Rows.Count - 1

                If Not CType(GetValue(grdStavke.Rows(I), "DELETED"), Boolean) Then
                    curZavisniTrosak += GetValue(grdStavke.Rows(I), "PRICE_ZAV") * GetValue(grdStavke.Rows(I), "QUANTITY")
                    TOTAL += grdStavke.Rows(I).Cells("PRICE_TOT").Value * grdStavke.Rows(I).Cells("QUANTITY").Value
                End If

            Next

            ' This is the same PRICE_TOT*QUANTITY total that SetDocumentTotalPrice computes.
            m_DODUMENT.PRICE = TOTAL

            If Math.Round(curZavisniTrosak, 2) = Math.Round(zTrosak, 2) Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            ' Any exception counts as not redistributed, and no message is shown.
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Stamps the logged-in user and the current time, copies the date and description, and
    ''' attaches both whole tables, including rows flagged DELETED, before the total is set.
    ''' </summary>
    Public Sub SetData()
        Try
            m_DODUMENT.USR_ID_CREATED = G_Korisnik_Logged.ID
            m_DODUMENT.DATE_CREATED = Now
            m_DODUMENT.DATE_DOCUMENT = dtDateDocument.Value
            m_DODUMENT.DESCRIPTION = txtDescription.Text

            m_DODUMENT.dtImputStavke = m_ds_Stavke
            m_DODUMENT.dtImputZavisniTroskovi = m_ds_ZavisniTroskovi

            SetDocumentTotalPrice()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The document PRICE is the sum of PRICE_TOT times QUANTITY over rows that are not deleted.
    ''' </summary>
    Public Sub SetDocumentTotalPrice()
        Try

            Dim I As Integer
            Dim TOTAL As Double = 0
            For I = 0 To grdStavke.Rows.Count - 1
                If Not CType(GetValue(grdStavke.Rows(I), "DELETED"), Boolean) Then
                    ' A blank price or quantity counts as 0.
                    TOTAL += GetValue(grdStavke.Rows(I), "PRICE_TOT") * GetValue(grdStavke.Rows(I), "QUANTITY")
                End If
            Next
            m_DODUMENT.PRICE = TOTAL
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure. A locked document only moves
    ''' focus and returns False without a message.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim bIsOK As Boolean = True
            Dim sError As String = ""

            If IsDodumentLocked(m_DODUMENT) = True Then
                dtDateDocument.Focus()
                bIsOK = False
            ElseIf grdStavke.Rows.Count = 0 Then
                sError = "Međuskladišnica treba imati barem jednu stavku!"
                grdStavke.Focus()
                bIsOK = False
            ElseIf Check_DBNULL(dtDateDocument.Value) Is Nothing Then
                sError = "Unesite datum međuskladišnice!"
                dtDateDocument.Focus()
                bIsOK = False
            ElseIf m_DODUMENT.SKLADISTE_ID = 0 Then
                sError = "Unesite izlazno skladište!"
                btnListaSkladista_IZLAZ.Focus()
                bIsOK = False
            ElseIf m_DODUMENT.SKLADISTE_ID_2 = 0 Then
                sError = "Unesite ulazno skladište!"
                btnListaSkladista_ULAZ.Focus()
                bIsOK = False
            ElseIf m_DODUMENT.SKLADISTE_ID = m_DODUMENT.SKLADISTE_ID_2 Then
                sError = "Unesite različita skladišta!"
                btnListaSkladista_IZLAZ.Focus()
                bIsOK = False
            Else
                Dim I As Integer
                ' Only the first item whose OPIS is longer than 1000 characters is reported and
                ' selected.
                For I = 0 To grdStavke.Rows.Count - 1
                    If grdStavke.Rows(I).Cells("OPIS").Value.ToString.Length > 1000 Then
                        sError = "Opis stavke prešao maksimalni broj karaktera!"
                        sError += vbNewLine & grdStavke.Rows(I).Cells("OPIS").Value.ToString.Length.ToString + " / 1000"
                        grdStavke.Rows(I).Cells("OPIS").Selected = True
                        bIsOK = False
                        Exit For
                    End If
                Next
            End If

            If bIsOK = False And sError <> "" Then
                MessageBox.Show(sError, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' After the message box closes, an Enter keypress is queued to the focused
                ' control.
                Windows.Forms.SendKeys.Send("{ENTER}")
            End If

            Return bIsOK

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Only resets the header controls; the grid, the tables and m_DODUMENT are left untouched.
    ''' </summary>
    Public Sub ClearControls()
        txtDescription.Text = ""
        lblDocLabel.Text = ""
        lblUserCreated.Text = ""
        lblSKLADISTE_IZLAZ.Text = ""
        lblSKLADISTE_ULAZ.Text = ""
        lblDateCreated.Text = ""
        dtDateDocument.Value = Now
    End Sub
    ''' <summary>
    ''' bIsIzlaz True fills SKLADISTE_ID and its label, while False fills SKLADISTE_ID_2. Errors are
    ''' swallowed without any message.
    ''' </summary>
    Public Sub SetSkladiste(iID As Integer, Optional bIsIzlaz As Boolean = True)
        Try
            If bIsIzlaz = True Then

                m_DODUMENT.SKLADISTE_ID = iID
                m_DODUMENT.SKLADISTE_NAME = GetSkladisteName_BySklad_ID(iID)

                lblSKLADISTE_IZLAZ.Text = m_DODUMENT.SKLADISTE_NAME
            Else

                m_DODUMENT.SKLADISTE_ID_2 = iID
                m_DODUMENT.SKLADISTE_NAME_2 = GetSkladisteName_BySklad_ID(iID)

                lblSKLADISTE_ULAZ.Text = m_DODUMENT.SKLADISTE_NAME_2
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Any exception, including one from passing Nothing, is swallowed silently.
    ''' </summary>
    Public Sub SetSO(oSO As FIN_SellerOrder)
        Try
            m_DODUMENT.SO_ID = oSO.ID
            m_DODUMENT.SO_LABEL = oSO.SO_LABELA
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Mode 3 starts a new document, 1 is edit and 2 is read-only. Any other value only binds the
    ''' grid and recalculates.
    ''' </summary>
    Public Sub SetMode(mode As Integer)

        ' m_mode is set before anything else because SetGUI_EditMode reads it.
        m_mode = mode

        Try

            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_ds_Stavke = CreateStavke_DataSource()

                Dim dv As New DataView(m_ds_Stavke)
                dv.RowFilter = "DELETED=FALSE"
                grdStavke.DataSource = dv
            End If

            If mode = 3 Then

                LoadProductsValueList()


                ClearControls()

                m_DODUMENT = New RM_Document
                m_DODUMENT.DOCUMENT_ID = DocumentType.MedusSkladisnica

                ' An existing cost table is kept, so costs already entered are not lost.
                If m_ds_ZavisniTroskovi Is Nothing Then
                    m_ds_ZavisniTroskovi = CreateZavisniTrosak_DataSource()
                End If

                lblTitle.Text = "Unos međuskladišnice"

                ' Clear removes every row, including the hidden deleted ones, and the bound view
                ' empties with it.
                m_ds_Stavke.Rows.Clear()

                SetGUI_EditMode()

            ElseIf mode = 1 Then
                SetGUI_EditMode()
            ElseIf mode = 2 Then
                SetGUI_ReadOnlyMode()
            End If

            SetDataGridAppearence_STAVKE()

            Recalculate_Document_Data()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Narrows the split container to make room for pan4, shows Edit and Close, and hides Save,
    ''' Cancel and both warehouse pickers. The date and description are locked.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        CancelToolStripMenuItem.Enabled = False

        SplitContainer1.Size = New System.Drawing.Size(panMain.Width - pan4.Width - 5, panMain.Height)
        pan4.Visible = True

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True
        btnSNList.Visible = False

        lblSN.Width = lblDocLabel.Width

        btnListaSkladista_IZLAZ.Visible = False
        btnListaSkladista_ULAZ.Visible = False

        SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
        SET_GUI_TEXTBOX(txtDescription, False, False, False)

        lblSKLADISTE_IZLAZ.Width = lblDocLabel.Width
        lblSKLADISTE_ULAZ.Width = lblDocLabel.Width
    End Sub
    Public Sub SetGUI_EditMode()

        ' Commits any cell still being edited before the buttons and editors change.
        grdStavke.PerformAction(UltraGridAction.ExitEditMode)

        CancelToolStripMenuItem.Enabled = True

        SplitContainer1.Size = panMain.Size
        pan4.Visible = False

        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False
        btnSNList.Visible = True
        lblSN.Width = lblDocLabel.Width - btnSNList.Width - 5

        ' The date can be edited only on a new document or when RM_ALLOW_EDIT is on. The
        ' description is editable either way.
        If My.Settings.RM_ALLOW_EDIT = True Or m_mode = 3 Then
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, True)
            SET_GUI_TEXTBOX(txtDescription, True, False, False)
        Else
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
            SET_GUI_TEXTBOX(txtDescription, True, False, False)
        End If

        ' The warehouse pickers appear only on a new document; otherwise the labels take the full
        ' width.
        If m_mode = 3 Then
            btnListaSkladista_IZLAZ.Visible = True
            btnListaSkladista_ULAZ.Visible = True

            lblSKLADISTE_IZLAZ.Width = lblDocLabel.Width - btnListaSkladista_IZLAZ.Width - 5
            lblSKLADISTE_ULAZ.Width = lblDocLabel.Width - btnListaSkladista_ULAZ.Width - 5

        Else
            btnListaSkladista_IZLAZ.Visible = False
            btnListaSkladista_ULAZ.Visible = False

            lblSKLADISTE_IZLAZ.Width = lblDocLabel.Width
            lblSKLADISTE_ULAZ.Width = lblDocLabel.Width
        End If
    End Sub
    ''' <summary>
    ''' UpdateData pushes pending grid edits into m_ds_Stavke before the table is read. dTotal is
    ''' the sum of TOTAL, and dPDV is the sum of TOTAL*PDV/100, so 100 at 25 gives 25. Both are
    ''' rounded only after summing.
    ''' </summary>
    Public Sub Recalculate_Document_Data()
        Try

            grdStavke.UpdateData()
            Dim I As Integer
            dTotal = 0
            dPDV = 0

            For I = 0 To m_ds_Stavke.Rows.Count - 1
                If Not CType(GetValue(m_ds_Stavke.Rows(I), "DELETED"), Boolean) Then
                    dTotal += GetValue(m_ds_Stavke.Rows(I), "TOTAL")
                    dPDV += GetValue(m_ds_Stavke.Rows(I), "TOTAL") * GetValue(m_ds_Stavke.Rows(I), "PDV") / 100
                End If
            Next

            dTotal = Math.Round(dTotal, 2)
            dPDV = Math.Round(dPDV, 2)

            ' The count covers only rows shown through the filter, excluding group-by rows.
            grdStavke.Text = "Broj stavki u listi: " & grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

End Class
