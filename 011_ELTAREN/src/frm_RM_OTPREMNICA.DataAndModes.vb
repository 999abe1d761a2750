' Keeps the form's document object, its item grid and its dependent-cost table in step with each
' other. SetMode is the entry point: it builds the item table and grid binding once, prepares a
' fresh document when inserting, switches the controls between the edit and read-only layouts, and
' then totals the items. RedistributeZvisniTrosak spreads the sum of the non-deleted cost rows
' over the grid items in proportion to their discounted value. IS_ZvisniTrosak_Redistributed
' checks that this spread still matches the cost total. Before a save, ValidateFields checks the
' header and the items in a fixed order, and SetData copies the controls and both tables into
' m_DODUMENT.
Imports Infragistics.Win.Misc
Imports DRATATO

Partial Public Class frm_RM_OTPREMNICA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes each item's share of the cost total to TOTAL_ZAV and its per-unit share to PRICE_ZAV.
    ''' An item's weight is its net value: unit price less RABAT percent, times QUANTITY. Each share
    ''' is rounded to 2 decimals, and the last grid row takes whatever is left, so the shares add up
    ''' to the cost total exactly. Example: costs of 100 over three items each worth 10 give 33.33,
    ''' 33.33 and then 100 - 66.66 = 33.34.
    ''' </summary>
    Public Sub RedistributeZvisniTrosak()
        Try
            Dim dTotalSTTroskovnik As Double = 0
            Dim dTotalSTShow As Double = 0
            Dim dTotalSTDivided As Double = 0
            Dim dTotalTroskovnika As Double = 0
            Dim dZavisniTrosakPC As Double = 0

            ' With no cost table the cost total stays 0, so every share written below is 0.
            If Not m_ds_ZavisniTroskovi Is Nothing Then
                For i = 0 To m_ds_ZavisniTroskovi.Rows.Count - 1
                    If Not GetValue(m_ds_ZavisniTroskovi.Rows(i), "DELETED") Then
                        dTotalSTShow = dTotalSTShow + GetValue(m_ds_ZavisniTroskovi.Rows(i), "PRICE")
                    End If
                Next
            End If

            ' First pass: the sum of all item net values, used as the divisor for every share in
            ' the second pass.
            For i = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then
                    dTotalSTTroskovnik = dTotalSTTroskovnik + (grdStavke.Rows(i).Cells("PRICE_JED_PRODAJNI").Value * (1 - (grdStavke.Rows(i).Cells("RABAT").Value / 100)) * grdStavke.Rows(i).Cells("QUANTITY").Value)
                End If
            Next
            For i = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then

                    ' The remainder branch is chosen by grid position, so it is the last grid row
                    ' that absorbs the rounding difference.
                    If Not i = grdStavke.Rows.Count - 1 Then


                        dZavisniTrosakPC = Math.Round((grdStavke.Rows(i).Cells("PRICE_JED_PRODAJNI").Value * (1 - (grdStavke.Rows(i).Cells("RABAT").Value / 100)) * grdStavke.Rows(i).Cells("QUANTITY").Value), 2)
                        ' Share = item value / all item values * cost total. For example, 30 / 100
                        ' * 50 gives 15.
                        dZavisniTrosakPC = Math.Round(dZavisniTrosakPC / dTotalSTTroskovnik * dTotalSTShow, 2)
                        grdStavke.Rows(i).Cells("TOTAL_ZAV").Value = dZavisniTrosakPC
                        dTotalTroskovnika = dTotalTroskovnika + dZavisniTrosakPC
                        ' The per-unit value is derived from the already rounded share. For
                        ' example, 15 over 4 units gives 3.75.
                        dZavisniTrosakPC = Math.Round(dZavisniTrosakPC / grdStavke.Rows(i).Cells("QUANTITY").Value, 2)
                        grdStavke.Rows(i).Cells("PRICE_ZAV").Value = dZavisniTrosakPC

                    Else
                        ' This row gets the cost total minus the shares already handed out, which
                        ' absorbs the rounding of the earlier rows.
                        grdStavke.Rows(i).Cells("TOTAL_ZAV").Value = dTotalSTShow - dTotalTroskovnika

                        grdStavke.Rows(i).Cells("PRICE_ZAV").Value = Math.Round((dTotalSTShow - dTotalTroskovnika) / grdStavke.Rows(i).Cells("QUANTITY").Value, 2)

                    End If


                End If
            Next
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the sum of PRICE_ZAV times QUANTITY over the non-deleted items equals the
    ''' cost total at 2 decimals. It also refreshes m_DODUMENT.PRICE along the way. Any exception
    ''' returns False without showing a message.
    ''' </summary>
    Public Function IS_ZvisniTrosak_Redistributed() As Boolean
        Try
            Dim TotalTroskovnika As Double = 0
            Dim totalStavky As Double = 0
            Dim totalOtpremnice As Double = 0

            If Not m_ds_ZavisniTroskovi Is Nothing Then
                For i = 0 To m_ds_ZavisniTroskovi.Rows.Count - 1
                    If Not GetValue(m_ds_ZavisniTroskovi.Rows(i), "DELETED") Then
                        TotalTroskovnika = TotalTroskovnika + GetValue(m_ds_ZavisniTroskovi.Rows(i), "PRICE")
                    End If
                Next
            End If
            For i = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then
                    ' PRICE_ZAV is rounded per unit, so this product can differ from TOTAL_ZAV.
                    ' For example, a share of 10 over 3 units stores 3.33, the product is 9.99,
                    ' and the comparison fails.
                    totalStavky = totalStavky + (GetValue(grdStavke.Rows(i), "PRICE_ZAV") * GetValue(grdStavke.Rows(i), "QUANTITY"))
                    totalOtpremnice = totalOtpremnice + (grdStavke.Rows(i).Cells("PRICE_TOT").Value * grdStavke.Rows(i).Cells("QUANTITY").Value)
                End If
            Next
            ' PRICE is set before the comparison, so it is updated whether the result is True or
            ' False.
            m_DODUMENT.PRICE = totalOtpremnice
            If Math.Round(totalStavky, 2) = Math.Round(TotalTroskovnika, 2) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies the header control values and both tables into m_DODUMENT before it is saved, then
    ''' recomputes its PRICE.
    ''' </summary>
    Public Sub SetData()
        Try
            ' A new document (mode 3) is stamped with the current user and time as the creator.
            If m_mode = Mode.DODAVANJE Then
                m_DODUMENT.USR_ID_CREATED = G_Korisnik_Logged.ID
                m_DODUMENT.DATE_CREATED = Now
            End If
            m_DODUMENT.DATE_DOCUMENT = dtDateDocument.Value
            m_DODUMENT.DESCRIPTION = txtDescription.Text
            ' The same DataTable objects are assigned, so later edits to the tables show in the
            ' document, and rows flagged DELETED go with them.
            m_DODUMENT.dtImputStavke = m_ds_Stavke
            m_DODUMENT.dtImputZavisniTroskovi = m_ds_ZavisniTroskovi
            m_DODUMENT.DELIVERY_LOCATION = txtLocationDeliverly.Text
            ' Done last so that PRICE reflects the grid as it is now.
            SetDocumentTotalPrice()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Document price is the sum of PRICE_TOT times QUANTITY. For example, items of 10 x 3 and 5 x
    ''' 2 give 40.
    ''' </summary>
    Public Sub SetDocumentTotalPrice()
        Try
            Dim total As Double = 0
            For i = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then
                    ' Deleted rows are skipped. A blank price or quantity counts as 0. If an
                    ' error occurs, PRICE keeps its previous value.
                    total = total + (GetValue(grdStavke.Rows(i), "PRICE_TOT") * GetValue(grdStavke.Rows(i), "QUANTITY"))
                End If
            Next
            m_DODUMENT.PRICE = total
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first one that fails, focusing the control
    ''' that needs fixing. Returns True only when every check passes. An exception shows its message
    ''' and returns False.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim bOK As Boolean = True
            Dim sMessage As String = ""
            ' A locked document sets no message text, so only the focus moves and no box is shown.
            If mod_Functions.IsDodumentLocked(m_DODUMENT) Then
                dtDateDocument.Focus()
                bOK = False
            ElseIf grdStavke.Rows.Count = 0 Then
                sMessage = "Otpremnica treba imati barem jednu stavku!"
                grdStavke.Focus()
                bOK = False
            ElseIf Check_DBNULL(dtDateDocument.Value) Is Nothing Then
                sMessage = "Unesite datum otpremnice!"
                dtDateDocument.Focus()
                bOK = False
            ElseIf m_DODUMENT.SKLADISTE_ID = 0 Then
                sMessage = "Unesite skladište!"
                btnListaSkladista.Focus()
                bOK = False
            ElseIf m_DODUMENT.COMPANY_ID = 0 And m_DODUMENT.CONTACT_ID.Equals(Guid.Empty) Then
                sMessage = "Unesite firmu ili kontakt!"
                btnListComp.Focus()
                bOK = False
            ElseIf G_RM_POSTAVKE.PC_IN_OTPREMNICA_MANDATOTY = True And m_DODUMENT.PROFITNI_CENTAR_ID = 0 Then
                sMessage = "Unesite profitni centar!"

                btnListProfitniCentri.Focus()
                bOK = False
            Else
                ' Checks item descriptions. The first row over 1000 characters gets its OPIS cell
                ' selected, and the message shows the length, e.g. "1200 / 1000".
                For i = 0 To grdStavke.Rows.Count() - 1
                    If grdStavke.Rows(i).Cells("OPIS").Value.ToString.Length > 1000 Then
                        sMessage = "Opis stavke prešao maksimalni broj karaktera!"
                        sMessage = sMessage & vbNewLine & grdStavke.Rows(i).Cells("OPIS").Value.ToString.Length.ToString & " / 1000"
                        grdStavke.Rows(i).Cells("OPIS").Selected = True
                        bOK = False
                        Exit For
                    End If
                Next
            End If
            ' A box is shown only when a failed check also set message text.
            If bOK = False And sMessage <> "" Then
                MessageBox.Show(sMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Sends an Enter keystroke to whatever holds focus after the box closes.
                System.Windows.Forms.SendKeys.Send("{ENTER}")
            End If
            Return bOK
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Resets only these header fields and sets the date to the current time.
    ''' </summary>
    Public Sub ClearControls()
        txtDescription.Text = ""
        lblDocLabel.Text = ""
        lblSKLADISTA.Text = ""
        lblCompany.Text = ""
        dtDateDocument.Value = Now
    End Sub

    ''' <summary>
    ''' m_mode is stored before the Try block so it is set even if a later step fails.
    ''' SetGUI_EditMode reads the new value.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        m_mode = mode
        Try
            Load_Postavke_FINANCE(False)
            ' The item table is built only on the first call, while the grid has no columns. It is
            ' bound through a DataView that filters DELETED=FALSE, so flagged rows disappear from
            ' the grid but stay in m_ds_Stavke, where the loops skip them by checking DELETED.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_ds_Stavke = CreateStavke_DataSource()
                Dim dv As New DataView(m_ds_Stavke)
                dv.RowFilter = "DELETED=FALSE"
                grdStavke.DataSource = dv
            End If

            If mode = enum_FROM_ACTION_MODE.INSERT_MODE Then
                LoadProductsValueList()
                ClearControls()
                ' Each insert starts from a fresh document object.
                m_DODUMENT = New RM_Document
                m_DODUMENT.DOCUMENT_ID = DOC_TYPES.OTPREMNICA

                ' The default company is applied only when its id is positive. Its discount and
                ' special price list are then loaded into m_COMPANY_RABAT and m_dt_CompanyCjenik.
                If G_Postavke_LOCAL.RM_DOC_DEFAULT_COMPANY_ID > 0 Then
                    m_DODUMENT.COMPANY_ID = G_Postavke_LOCAL.RM_DOC_DEFAULT_COMPANY_ID
                    lblCompany.Text = G_Postavke_LOCAL.RM_DOC_DEFAULT_COMPANY

                    SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_DODUMENT.COMPANY_ID, 0)
                End If

                ' The cost table is created only when missing, so an existing one is kept across
                ' inserts.
                If m_ds_ZavisniTroskovi Is Nothing Then
                    m_ds_ZavisniTroskovi = CreateZavisniTrosak_DataSource()
                End If

                lblTitle.Text = "Unos otpremnice"

                ' Removes the previous document's item rows.
                m_ds_Stavke.Rows.Clear()
                SetGUI_EditMode()
            ElseIf mode = enum_FROM_ACTION_MODE.EDIT_MODE Then
                SetGUI_EditMode()
            ElseIf mode = enum_FROM_ACTION_MODE.READONLY_MODE Then
                SetGUI_ReadOnlyMode()
            End If

            ' Runs in every mode, including one that matches none of the branches above.
            SetDataGridAppearence_STAVKE()
            Recalculate_Document_Data()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Read-only layout: the pan4 side panel is shown, the picker buttons are hidden and the text
    ''' inputs are locked.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()

        CancelToolStripMenuItem.Enabled = False

        ' Shrinks the split container to leave room for pan4 plus a 5 px gap.
        SplitContainer1.Size = New Size(panMain.Width - pan4.Width - 5, panMain.Height)
        pan4.Visible = True

        'BUTTONS-----------------------------------------------------------------------------------
        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True

        'HEADER PANEL------------------------------------------------------------------------------

        btnListComp.Visible = False
        btnListContacts.Visible = False
        btnListaSkladista.Visible = False
        btnBillList.Visible = False
        btnSOList.Visible = False
        btnSNList.Visible = False
        btnListPoslovnice.Visible = False
        btnListProfitniCentri.Visible = False

        SET_GUI_TEXTBOX(txtLocationDeliverly, False, False, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
        SET_GUI_TEXTBOX(txtDescription, False, False, False)

        ' With no picker buttons beside them, the labels take the full label width.
        lblSKLADISTA.Width = lblDocLabel.Width
        lblCompany.Width = lblDocLabel.Width
        lblContact.Width = lblDocLabel.Width
        lblBill.Width = lblDocLabel.Width
        lblSO.Width = lblDocLabel.Width
        lblSN.Width = lblDocLabel.Width
        lblProfitniCentar.Width = lblDocLabel.Width
        txtLocationDeliverly.Width = lblDocLabel.Width

    End Sub

    ''' <summary>
    ''' Edit layout: Save and Cancel are shown, pan4 is hidden and the grid takes the whole main
    ''' panel.
    ''' </summary>
    Public Sub SetGUI_EditMode()

        ' Ends any active cell edit before the layout changes.
        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)

        CancelToolStripMenuItem.Enabled = True

        SplitContainer1.Size = panMain.Size
        pan4.Visible = False

        'BUTTONS-----------------------------------------------------------------------------------
        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False

        ' The header is editable only when the setting allows it or a new document is being
        ' entered. Otherwise only the description stays editable.
        If My.Settings.RM_ALLOW_EDIT = True Or m_mode = enum_FROM_ACTION_MODE.INSERT_MODE Then
            'HEADER PANEL------------------------------------------------------------------------------
            btnListComp.Visible = True
            btnListContacts.Visible = True
            btnListaSkladista.Visible = True
            btnBillList.Visible = True
            btnSOList.Visible = True
            btnSNList.Visible = True
            btnListPoslovnice.Visible = True
            btnListProfitniCentri.Visible = True

            SET_GUI_TEXTBOX(txtLocationDeliverly, True, False, False)
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, True)
            SET_GUI_TEXTBOX(txtDescription, True, False, False)

            ' Each label is narrowed by the picker button width plus a 5 px gap, so the button
            ' fits beside it.
            lblSKLADISTA.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
            lblCompany.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
            lblContact.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
            lblBill.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
            lblSO.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
            lblSN.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
            lblProfitniCentar.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
            txtLocationDeliverly.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
        Else
            btnListComp.Visible = False
            btnListContacts.Visible = False
            btnListaSkladista.Visible = False
            btnBillList.Visible = False
            btnSOList.Visible = False
            btnSNList.Visible = False
            btnListPoslovnice.Visible = False
            btnListProfitniCentri.Visible = False

            SET_GUI_TEXTBOX(txtLocationDeliverly, False, False, False)
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
            SET_GUI_TEXTBOX(txtDescription, True, False, False)

            lblSKLADISTA.Width = lblDocLabel.Width
            lblCompany.Width = lblDocLabel.Width
            lblContact.Width = lblDocLabel.Width
            lblBill.Width = lblDocLabel.Width
            lblSO.Width = lblDocLabel.Width
            lblSN.Width = lblDocLabel.Width
            lblProfitniCentar.Width = lblDocLabel.Width
            txtLocationDeliverly.Width = lblDocLabel.Width
        End If

        ' Overrides the block above for the warehouse: its picker is shown only on insert,
        ' whatever the setting says.
        If m_mode = enum_FROM_ACTION_MODE.INSERT_MODE Then
            btnListaSkladista.Visible = True

            lblSKLADISTA.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
        Else
            btnListaSkladista.Visible = False

            lblSKLADISTA.Width = lblDocLabel.Width
        End If

    End Sub

    ''' <summary>
    ''' Recomputes dTotal and dPDV from m_ds_Stavke and updates the grid caption with the number of
    ''' visible rows.
    ''' </summary>
    Public Sub Recalculate_Document_Data()
        Try
            ' Commits pending grid edits to the table before it is read.
            grdStavke.UpdateData()

            dTotal = 0 'ST bez PDV-a
            dPDV = 0

            For i As Integer = 0 To m_ds_Stavke.Rows.Count() - 1
                If Not GetValue(m_ds_Stavke.Rows(i), "DELETED") Then
                    dTotal = dTotal + GetValue(m_ds_Stavke.Rows(i), "TOTAL")
                    ' VAT per row = TOTAL x PDV / 100. For example, 200 at 25 gives 50. Both sums
                    ' are rounded to 2 decimals only after the loop.
                    dPDV = dPDV + ((GetValue(m_ds_Stavke.Rows(i), "TOTAL") * GetValue(m_ds_Stavke.Rows(i), "PDV")) / 100)
                End If
            Next

            dTotal = Math.Round(dTotal, 2)
            dPDV = Math.Round(dPDV, 2)

            ' Counts only the rows the grid shows, so rows hidden by the DELETED view filter are
            ' left out.
            grdStavke.Text = "Broj stavki u listi: " & grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
