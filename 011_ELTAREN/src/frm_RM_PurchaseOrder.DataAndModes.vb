' Builds, validates and totals a supplier purchase order whose line items sit in the grdStavke
' grid over the in-memory table m_dtDataSource. SetMode is the entry point: it refreshes settings,
' binds the grid's lookup lists, prepares a new order or switches between edit and read-only
' layouts, then always ends with Recalculate. Recalculate_MP sums the rows into the total, tax and
' net labels and ends by calling Check_DOC_MV_Type. Check_DOC_MV_Type picks the order's MV_TYPE_ID
' from the partner and licence, and recalculates when that type changes. ValidateFields and
' SetData read those labels and the form controls into m_SellerOrder before it is saved.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Excel
Imports Infragistics.Documents.Excel
Imports DRATATO.Mod_Main
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors

Partial Public Class frm_RM_PurchaseOrder
    Inherits System.Windows.Forms.Form

    Public Sub LoadProductsValueList()
        Try
            CreateValueList()
            ' A grid with no columns has never been bound, so the backing table is created only
            ' then; later calls rebind the existing m_dtDataSource.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_dtDataSource = CreateAccount_DataSource()
            End If

            ' The grid shows a filtered view, so soft-deleted rows disappear from the screen but
            ' stay in m_dtDataSource, which SetData hands over in full.
            Dim dv As New DataView(m_dtDataSource)
            dv.RowFilter = "DELETED=FALSE"
            grdStavke.DataSource = dv

            ' With this setting on, only the PDV column gets a drop-down; otherwise NAZIV, CODE,
            ' PDV and ART_BAR_KOD are all bound. Any layout list already registered under the same
            ' key is removed before the column is bound directly to the matching ...O list.
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                If grdStavke.DisplayLayout.ValueLists.Exists("PDV") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("PDV")
                End If
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").ValueList = TaxesO

            Else
                If grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
                End If
                If grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")
                End If

                If grdStavke.DisplayLayout.ValueLists.Exists("PDV") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("PDV")
                End If
                If grdStavke.DisplayLayout.ValueLists.Exists("ART_BAR_KOD") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("ART_BAR_KOD")
                End If

                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = ProductsO   'kod prikaza ipak treba prikazivati naziv
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = CodesO
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").ValueList = TaxesO
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").ValueList = BarcodesO
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Must run after a recalculation, because PRICE and PDV are parsed back from the label text
    ''' that Recalculate_MP formats. The creator and creation time are overwritten on every call. A
    ''' failed conversion is reported, and the fields after it stay unassigned.
    ''' </summary>
    Public Sub SetData()
        Try
            m_SellerOrder.USR_ID_CREATED = G_Korisnik_Logged.ID
            m_SellerOrder.DATE_CREATED = Now()
            m_SellerOrder.NAME = txtNaziv.Text
            m_SellerOrder.DATE_DOCUMENT = CDate(dtOrderDate.Value)
            m_SellerOrder.DATE_PLANED_FINISH = CDate(dtDatePlanedEnd.Value)
            m_SellerOrder.DESCRIPTION = txtDescription.Text

            m_SellerOrder.PRICE = CDbl(lblNetto.Text)
            m_SellerOrder.PDV = CDbl(lblPDV.Text)

            m_SellerOrder.dtImput = m_dtDataSource

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and only the first failure is shown, with focus moved to the
    ''' control that caused it. The item-length scan runs only when every header check has passed.
    ''' </summary>
    Function ValidateFields() As Boolean
        Try
            Dim result As Boolean = True
            Dim message As String = ""

            ' Rows.Count counts the filtered view, so an order whose rows are all marked deleted
            ' counts as empty. The check is skipped when FIN_SO_STAVKE_HIDE is set.
            If grdStavke.Rows.Count = 0 And G_Postavke_LOCAL.FIN_SO_STAVKE_HIDE = False Then
                message = "Nalog treba imati barem jednu stavku!"
                grdStavke.Focus()
                result = False
            ElseIf m_SellerOrder.USR_ID_RESPONSABLE = 0 Then
                message = "Odaberite odgovornog korisnika!"
                btnListUsers.Focus()
                result = False
            ElseIf m_SellerOrder.STATUS_ID = 0 Then
                message = "Odaberite status naloga!"
                btnListStatusi.Focus()
                result = False
            ElseIf Check_DBNULL(dtOrderDate.Value) Is Nothing Then
                message = "Unesite datum naloga!"
                dtOrderDate.Focus()
                result = False
            ElseIf Check_DBNULL(dtDatePlanedEnd.Value) Is Nothing Then
                message = "Unesite datum roka isporuke!"
                dtDatePlanedEnd.Focus()
                result = False
            ElseIf DateToMinHour(CDate(dtOrderDate.Value)) > DateToMinHour(CDate(dtDatePlanedEnd.Value)) Then
                message = "Datum isporuke ne može biti manji od datuma naloga!"
                dtDatePlanedEnd.Focus()
                result = False
            Else
                ' Stops at the first description over 1000 characters; a 1200-character OPIS
                ' produces the extra line "1200 / 1000" and selects that cell.
                For i As Integer = 0 To grdStavke.Rows.Count - 1
                    If grdStavke.Rows(i).Cells("OPIS").Value.ToString.Length > 1000 Then
                        message = "Opis stavke prešao maksimalni broj karaktera!"
                        message += vbNewLine & grdStavke.Rows(i).Cells("OPIS").Value.ToString.Length.ToString & " / 1000"
                        grdStavke.Rows(i).Cells("OPIS").Selected = True
                        result = False
                        Exit For
                    End If
                Next
            End If

            If result = False And message <> "" Then
                MessageBox.Show(message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Return result
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Any exception here is swallowed. SetMode replaces the cleared delivery date with now plus
    ''' seven days right after this call.
    ''' </summary>
    Public Sub ClearControls()
        Try
            dtOrderDate.Value = Now()
            dtDatePlanedEnd.Value = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' m_mode is stored before the Try, so Check_DOC_MV_Type sees the new mode even if a later step
    ''' fails. For any mode value, the grid appearance and totals are refreshed at the end.
    ''' </summary>
    Public Sub SetMode(mode As Integer)
        m_mode = mode
        Try
            Load_Postavke_FINANCE(False)
            ' A new order gets a fresh m_SellerOrder flagged as a supplier order, with the
            ' logged-in user as the responsible person. That satisfies ValidateFields'
            ' responsible-user check, while a status must still be chosen.
            If mode = ENUM_FIN_MODE.NEW_FIN_DOCUMENT Then

                LoadProductsValueList()
                ClearControls()
                dtDatePlanedEnd.Value = Now.AddDays(7)
                m_SellerOrder = New FIN_SellerOrder
                m_SellerOrder.SO_IS_NARUDZBA_DOBAVLJACA = True
                m_SellerOrder.USR_ID_RESPONSABLE = G_Korisnik_Logged.ID
                lblUserResponsable.Text = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME

                If m_dtDataSource Is Nothing Then
                    m_dtDataSource = CreateAccount_DataSource()
                    grdStavke.DataSource = m_dtDataSource
                End If
                lblTitle.Text = "Unos narudžbe dobavljaču"
                ' Clearing the table also empties the filtered view bound in
                ' LoadProductsValueList, so leftover items from a previous order are dropped.
                m_dtDataSource.Rows.Clear()
                SetGUI_EditMode()
            ElseIf mode = ENUM_FIN_MODE.EDIT_FIN_DOCUMENT Then
                SetGUI_EditMode()
            ElseIf mode = ENUM_FIN_MODE.READ_FIN_DOCUMENT Then
                LoadProductsValueList()
                SetGUI_ReadOnlyMode()
            End If
            SetDataGridAppearence()
            Recalculate()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The mirror of SetGUI_EditMode. The side panel pan4 appears and the split container shrinks
    ''' by its width plus 5; picker buttons are hidden and their labels widen to the full label
    ''' width.
    ''' </summary>
    Sub SetGUI_ReadOnlyMode()
        Me.ActiveControl = btnClose
        CancelToolStripMenuItem.Enabled = False
        SplitContainer1.Size = New System.Drawing.Size(panMain.Width - pan4.Width - 5, panMain.Height)
        pan4.Visible = True
        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True
        SET_GUI_FORM_CALENDAR_COMBO(dtDatePlanedEnd, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtOrderDate, False)

        SET_GUI_TEXTBOX(txtDescription, False, False, False)
        SET_GUI_TEXTBOX(txtNaziv, False, False, False)

        btnListComp.Visible = False
        btnListContacts.Visible = False
        btnListUsers.Visible = False
        btnListStatusi.Visible = False
        btnSNList.Visible = False

        lblSN.Width = lblDateCreated.Width
        lblStatus.Width = lblSO_LABELA.Width
        lblUserResponsable.Width = lblSO_LABELA.Width
        lblCompany.Width = lblSO_LABELA.Width
        lblContact.Width = lblSO_LABELA.Width
    End Sub

    Sub SetGUI_EditMode()
        Me.ActiveControl = txtNaziv
        ' Ends any cell edit still open in the grid before the layout switches.
        grdStavke.PerformAction(UltraGridAction.ExitEditMode)

        CancelToolStripMenuItem.Enabled = True
        SplitContainer1.Size = panMain.Size
        pan4.Visible = False
        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False
        SET_GUI_FORM_CALENDAR_COMBO(dtDatePlanedEnd, True)
        SET_GUI_FORM_CALENDAR_COMBO(dtOrderDate, True)

        SET_GUI_TEXTBOX(txtDescription, True, False, False)
        SET_GUI_TEXTBOX(txtNaziv, True, False, False)

        btnListComp.Visible = True
        btnListContacts.Visible = True
        btnListUsers.Visible = True
        btnListStatusi.Visible = True
        btnSNList.Visible = True

        ' Labels are narrowed by the picker button width plus 5 so each button fits beside its
        ' label.
        lblSN.Width = lblDateCreated.Width - btnSNList.Width - 5
        lblStatus.Width = lblSO_LABELA.Width - btnListComp.Width - 5
        lblUserResponsable.Width = lblSO_LABELA.Width - btnListComp.Width - 5
        lblCompany.Width = lblSO_LABELA.Width - btnListComp.Width - 5
        lblContact.Width = lblSO_LABELA.Width - btnListComp.Width - 5
    End Sub

    ''' <summary>
    ''' A margin-scheme item forces PP_MARZA; otherwise an existing retail or wholesale type picks
    ''' its calculation. Any other type is decided by Check_DOC_MV_Type.
    ''' </summary>
    Public Sub Recalculate()
        Try
            If m_IS_PP_MARZA Then
                m_SellerOrder.MV_TYPE_ID = ENUM_FIN_MV_TYPE.PP_MARZA
                Recalculate_MP()
            Else
                If m_SellerOrder.MV_TYPE_ID = ENUM_FIN_MV_TYPE.MALOPRODAJA Then
                    m_SellerOrder.MV_TYPE_ID = ENUM_FIN_MV_TYPE.MALOPRODAJA
                    Recalculate_MP()
                ElseIf m_SellerOrder.MV_TYPE_ID = ENUM_FIN_MV_TYPE.VELEPRODAJA Then
                    m_SellerOrder.MV_TYPE_ID = ENUM_FIN_MV_TYPE.VELEPRODAJA
                    Recalculate_VP()
                Else
                    Check_DOC_MV_Type()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Sub Check_DOC_MV_Type()
        Try
            ' In read-only mode the stored type is never changed; only the indicator label is
            ' refreshed.
            If m_mode <> ENUM_FIN_MODE.READ_FIN_DOCUMENT Then
                If m_IS_PP_MARZA Then
                    If m_SellerOrder.MV_TYPE_ID <> ENUM_FIN_MV_TYPE.PP_MARZA Then
                        m_SellerOrder.MV_TYPE_ID = ENUM_FIN_MV_TYPE.PP_MARZA
                        Recalculate_MP()
                    End If
                Else
                    ' With a partner set, the order is wholesale unless FIN_NO_VP_IN_MP is on and
                    ' the sales licence is absent. Without a partner, it is retail when the retail
                    ' licence is registered, otherwise wholesale.
                    If m_SellerOrder.COMPANY_ID > 0 Then
                        If G_Postavke_DB.FIN_NO_VP_IN_MP And G_LicenceStruct.IS_Prodaja_Registered = False Then
                            ' Each change is guarded by an inequality, so the recalculation, which
                            ' calls back into this method, finds the type already set and does not
                            ' recurse again.
                            If m_SellerOrder.MV_TYPE_ID <> ENUM_FIN_MV_TYPE.MALOPRODAJA Then
                                m_SellerOrder.MV_TYPE_ID = ENUM_FIN_MV_TYPE.MALOPRODAJA
                                Recalculate_MP()
                            End If
                        Else
                            If m_SellerOrder.MV_TYPE_ID <> ENUM_FIN_MV_TYPE.VELEPRODAJA Then
                                m_SellerOrder.MV_TYPE_ID = ENUM_FIN_MV_TYPE.VELEPRODAJA
                                Recalculate_VP()
                            End If
                        End If
                    Else
                        If G_LicenceStruct.IS_Maloprodaja_Registered Then
                            If m_SellerOrder.MV_TYPE_ID <> ENUM_FIN_MV_TYPE.MALOPRODAJA Then
                                m_SellerOrder.MV_TYPE_ID = ENUM_FIN_MV_TYPE.MALOPRODAJA
                                Recalculate_MP()
                            End If
                        Else
                            If m_SellerOrder.MV_TYPE_ID <> ENUM_FIN_MV_TYPE.VELEPRODAJA Then
                                m_SellerOrder.MV_TYPE_ID = ENUM_FIN_MV_TYPE.VELEPRODAJA
                                Recalculate_VP()
                            End If
                        End If
                    End If
                End If
            End If


            ' Any other type leaves the label text as it was.
            If m_SellerOrder.MV_TYPE_ID = ENUM_FIN_MV_TYPE.MALOPRODAJA Then
                lbl_DOC_MV_Type.Text = "-M-"
            ElseIf m_SellerOrder.MV_TYPE_ID = ENUM_FIN_MV_TYPE.VELEPRODAJA Then
                lbl_DOC_MV_Type.Text = "-V-"
            ElseIf m_SellerOrder.MV_TYPE_ID = ENUM_FIN_MV_TYPE.PP_MARZA Then
                lbl_DOC_MV_Type.Text = "-MARŽA-"
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' m_IS_PP_MARZA is reset and rebuilt from the rows, so it holds only while at least one
    ''' undeleted row has HAVE_PP_MARZA.
    ''' </summary>
    Public Sub Recalculate_MP()
        Try
            ' Moving focus off the grid and calling UpdateData pushes any pending cell edit into
            ' the data source before the rows are read.
            lblTotal.Focus()

            dTotal = 0
            dPDV = 0
            dPNP = 0
            dPN = 0
            m_IS_PP_MARZA = False
            Dim i As Integer
            Dim dPJDIfferenceNoPDV As Double = 0
            Dim dNabavnaCijena As Double

            grdStavke.UpdateData()
            For i = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then
                    dNabavnaCijena = GetValue(grdStavke.Rows(i), "ART_PN")
                    ' Each row's gross line value is rounded to 2 decimals before summing:
                    ' MPC_RABAT 125 × QUANTITY 2 adds 250.00.
                    dTotal = dTotal + RoundDecimal(GetValue(grdStavke.Rows(i), "MPC_RABAT") * GetValue(grdStavke.Rows(i), "QUANTITY"), 2)

                    If CBool(GetValue(grdStavke.Rows(i), "HAVE_PP_MARZA")) Then
                        m_IS_PP_MARZA = True
                        ' For margin-scheme rows, tax is taken only from the part of the price
                        ' above the purchase price and ART_PN, and only when the price exceeds the
                        ' purchase price. For example, price 150, purchase 100, ART_PN 0, quantity
                        ' 1 and PDV 25 give 50 × 25 / 125 = 10.00.
                        If GetValue(grdStavke.Rows(i), "MPC_RABAT") > GetValue(grdStavke.Rows(i), "PP_MARZA_NABAVNA_CIJENA") Then
                            dPDV = dPDV + RoundDecimal(RoundDecimal((GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC_RABAT") - GetValue(grdStavke.Rows(i), "PP_MARZA_NABAVNA_CIJENA") - dNabavnaCijena)), 2) * GetValue(grdStavke.Rows(i), "PDV") / (GetValue(grdStavke.Rows(i), "PDV") + 100), 2)
                        End If
                    Else
                        ' Tax is extracted from a gross amount that already includes it, with
                        ' ART_PN taken out first. For example, 250 at PDV 25 and PNP 0 gives 250 ×
                        ' 25 / 125 = 50.00, and PNP is split out the same way over 100 + PDV +
                        ' PNP.
                        dPDV = dPDV + RoundDecimal(RoundDecimal((GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC_RABAT") - dNabavnaCijena)), 2) * GetValue(grdStavke.Rows(i), "PDV") / (GetValue(grdStavke.Rows(i), "PDV") + GetValue(grdStavke.Rows(i), "PNP") + 100), 2)
                        dPNP = dPNP + RoundDecimal(RoundDecimal((GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC_RABAT") - dNabavnaCijena)), 2) * GetValue(grdStavke.Rows(i), "PNP") / (GetValue(grdStavke.Rows(i), "PDV") + GetValue(grdStavke.Rows(i), "PNP") + 100), 2)
                    End If

                    ' This sums the discount amount, quantity × (MPC − MPC_RABAT), and rounds it,
                    ' but the labels below do not use it.
                    dPJDIfferenceNoPDV += GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC") - GetValue(grdStavke.Rows(i), "MPC_RABAT"))
                    dPN = dPN + dNabavnaCijena * GetValue(grdStavke.Rows(i), "QUANTITY")
                End If
            Next i
            ' The totals are rounded again because the per-row rounded values can still add up to
            ' a double with extra fractional digits.
            dPDV = RoundDecimal(dPDV, 2)
            dPNP = RoundDecimal(dPNP, 2)
            dTotal = RoundDecimal(dTotal, 2)
            dPJDIfferenceNoPDV = RoundDecimal(dPJDIfferenceNoPDV, 2)

            lblTotal.Text = DoubleToString(dTotal)
            lblPDV.Text = DoubleToString(dPDV)
            ' Net is gross minus tax, PNP and the ART_PN total; 250 with 50 tax and nothing else
            ' shows 200.
            lblNetto.Text = DoubleToString(dTotal - dPDV - dPNP - dPN)

            ' The ART_PN panel is shown only when that total is non-zero.
            If dPN <> 0 Then
                lblPovratnaNaknada.Text = DoubleToString(dPN)
                panPN.Visible = True
            Else
                panPN.Visible = False
            End If
            ' Called last, so any type change it makes is followed by a fresh recalculation with
            ' the totals just shown.
            Check_DOC_MV_Type()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
