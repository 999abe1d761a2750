' Fills, checks and lays out a document form: SetMode picks the form's state, binds the item grid
' once to a DataView over m_ds_Stavke that hides DELETED rows, switches controls to the edit or
' read-only layout and recomputes totals. ValidateFields checks header fields, then every item and
' cost row, and shows a single message for the failure it reports. SetData copies header controls
' into m_DODUMENT and gives it the same item and cost tables the grids are bound to. SetSkladiste
' and ClearControls keep m_DODUMENT and header labels in step. Recalculate_Document_Data sums
' non-deleted rows into dTotal and dPDV.
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.mod_GUI
Imports Infragistics.Win.UltraWinGrid
Imports BarcodeControl
Imports System.Windows.Forms
Imports DRATATO.frm_Report
Imports Infragistics.Win.UltraWinLayout

Imports DRATATO


Partial Public Class frm_RM_PRIMKA_ORIG
    Inherits System.Windows.Forms.Form

    ' -------------------------------------------------------------------------------------
    Public Sub SetData()
        ' Stamps the creating user and the current time on every call, so calling it again
        ' replaces DATE_CREATED with the newer time.
        Try
            'post header info
            m_DODUMENT.USR_ID_CREATED = G_Korisnik_Logged.ID
            m_DODUMENT.DATE_CREATED = Now
            m_DODUMENT.DATE_DOCUMENT = dtDateDocument.Value
            ' Goes through Check_DBNULL because ClearControls leaves this picker at DBNull.Value
            ' until the user picks a date.
            m_DODUMENT.DATE_PARTNER_DOCUMENT = Check_DBNULL(dtDateDobavljac.Value)
            m_DODUMENT.DESCRIPTION = txtDescription.Text
            m_DODUMENT.PARTNER_DOCUMENT_NAZIV = txtDobavljacLabel.Text

            m_DODUMENT.dtImputStavke = m_ds_Stavke
            m_DODUMENT.dtImputZavisniTroskovi = m_ds_ZavisniTroskovi

            m_DODUMENT.IS_OTKUPNI_BLOK = cbOtkupniBlok.Checked

            m_DODUMENT.IS_OTPREMNICA = cbOtpremnica.Checked
        Catch ex As Exception
            ' The error is shown and swallowed, so the caller cannot tell from SetData itself that
            ' the copy stopped partway.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Header checks form one ElseIf chain, so only the first failing one is reported and its
    ''' control gets focus. Row checks run only when every header check passes. Any exception
    ''' returns False.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim b_ret As Boolean = True
            Dim S_Msg As String = ""

            ' S_Msg stays empty here, so the message box below is skipped and a locked document
            ' fails with focus moved only.
            If IsDodumentLocked(m_DODUMENT) Then
                dtDateDocument.Focus()
                b_ret = False
            ElseIf grdStavke.Rows.Count = 0 Then
                S_Msg = "Primka treba imati barem jednu stavku!"
                grdStavke.Focus()
                b_ret = False
            ElseIf m_DODUMENT.SKLADISTE_ID = 0 Then
                S_Msg = "Unesite skladište!"
                btnListaSkladista.Focus()
                b_ret = False
            ElseIf m_DODUMENT.COMPANY_ID = 0 And m_DODUMENT.CONTACT_ID.Equals(Nothing) Then
                S_Msg = "Unesite firmu ili kontakt!"
                btnListComp.Focus()
                b_ret = False
            ElseIf Check_DBNULL(dtDateDocument.Value) Is Nothing Then
                S_Msg = "Unesite datum primke!"
                dtDateDocument.Focus()
                b_ret = False
            ElseIf Check_DBNULL(dtDateDobavljac.Value) Is Nothing Then
                S_Msg = "Unesite datum dokumenta dobavljača!"
                dtDateDobavljac.Focus()
                b_ret = False
            ElseIf txtDobavljacLabel.Text.Trim = "" And Not cbOtkupniBlok.Checked Then
                S_Msg = "Unesite broj dokumenta dobavljača!"
                txtDobavljacLabel.Focus()
                b_ret = False

            ElseIf cbOtpremnica.Checked And m_DODUMENT.ULAZNI_RACUN_ID > 0 Then
                S_Msg = "Nije dozvoljeno da je dukument 'Otpremnica' ukoliko je za isti kreiran 'Ulazni račun'!"
                cbOtpremnica.Focus()
                b_ret = False
            ElseIf m_DODUMENT.ULAZNI_RACUN_COMPANY_ID > 0 And m_DODUMENT.ULAZNI_RACUN_COMPANY_ID <> m_DODUMENT.COMPANY_ID Then
                S_Msg = "Postavljena firma za ulazni račun nije jednaka postavljenoj firmi u primci!"
                btnListComp.Focus()
                b_ret = False
            Else

                ' Row 0's ART_IS_KOMISIJA is the reference value, and every row must match it. Row
                ' 0 exists here because a grid with no rows already failed in the chain above.
                Dim II As Integer
                Dim DTFIRST As Integer
                Dim DTNEXT As Integer

                'STAVKE
                DTFIRST = grdStavke.Rows(0).Cells("ART_IS_KOMISIJA").Value

                ' Rows are checked in order and Exit For stops at the first failing row. Within a
                ' row the order is OPIS length, MARZA, PRICE, RABAT, ART_IS_KOMISIJA, then the
                ' obligatory extra field.
                For II = 0 To grdStavke.Rows.Count - 1
                    DTNEXT = grdStavke.Rows(II).Cells("ART_IS_KOMISIJA").Value
                    'OPIS STAVKE
                    If (grdStavke.Rows(II).Cells("OPIS").Value).ToString.Length > 1000 Then
                        S_Msg = "Opis stavke prešao maksimalni broj karaktera!"
                        ' Appends the actual length, so a 1250-character description shows "1250 /
                        ' 1000".
                        S_Msg = S_Msg + vbNewLine + (grdStavke.Rows(II).Cells("OPIS").Value).ToString.Length.ToString + " / 1000"
                        grdStavke.Rows(II).Cells("OPIS").Selected = True

                        b_ret = False
                        Exit For
                    End If

                    'MARZA
                    If grdStavke.Rows(II).Cells("MARZA").Value < 0 And G_Postavke_LOCAL.RM_ALLOW_NAB_PRICE_0 = False And _IS_MATERIJALNO = False Then
                        ' A negative MARZA is accepted when RM_ALLOW_NAB_PRICE_0 is on or
                        ' _IS_MATERIJALNO is true.
                        S_Msg = "Nije dozvoljena negativna marža na stavci!"
                        Me.grdStavke.ActiveCell = grdStavke.Rows(II).Cells("MARZA")
                        Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                        Me.grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)

                        b_ret = False
                        Exit For
                    End If

                    'PRICE
                    If grdStavke.Rows(II).Cells("PRICE").Value = 0 And G_Postavke_LOCAL.RM_ALLOW_NAB_PRICE_0 = False Then
                        ' The same RM_ALLOW_NAB_PRICE_0 setting that relaxes the MARZA rule also
                        ' allows a zero PRICE.
                        S_Msg = "Nije postavljena nabavna cijena!"
                        Me.grdStavke.ActiveCell = grdStavke.Rows(II).Cells("PRICE")
                        Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                        Me.grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)

                        b_ret = False
                        Exit For
                    End If

                    'RABAT
                    If grdStavke.Rows(II).Cells("RABAT").Value < 0 Then
                        S_Msg = "Nije dozvoljen negativan rabat!"
                        Me.grdStavke.ActiveCell = grdStavke.Rows(II).Cells("RABAT")
                        Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                        Me.grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)

                        b_ret = False
                        Exit For
                    End If

                    'ART_IS_KOMISIJA check
                    If DTNEXT <> DTFIRST Then
                        ' Because the reference is row 0, the reported row is the first one whose
                        ' flag differs from row 0, not necessarily the odd one out.
                        S_Msg = "Nije dozvoljeno mješanje komisionih i vlastitih artikala u istoj primci!"
                        Me.grdStavke.ActiveRow = Me.grdStavke.Rows(II)
                        b_ret = False
                        Exit For
                    End If

                    ' Applies only when RM_OBLIGATORY_FILD_INSERT is on and the row's
                    ' ART_ASK_ADDITIONAL_DATA_NUM is non-empty and true. AndAlso keeps GetValue
                    ' from running on an empty value.
                    If G_Postavke_DB.RM_OBLIGATORY_FILD_INSERT AndAlso GetValueString(grdStavke.Rows(II), "ART_ASK_ADDITIONAL_DATA_NUM") <> "" AndAlso GetValue(grdStavke.Rows(II), "ART_ASK_ADDITIONAL_DATA_NUM") Then
                        Dim data As Double
                        data = GetValue(grdStavke.Rows(II), "SDS_ADDITIONA_DATA")

                        ' A value of 0 counts as not entered.
                        If data = 0 Then
                            S_Msg = "Nisu uneseni podaci za polje '" + G_Postavke_DB.RM_OBLIGATORY_FILD_NAME + " '!"
                            ' Reapplies the SDS_ADDITIONA_DATA column settings using
                            ' RM_OBLIGATORY_FILD_NAME, the same name the message quotes.
                            GridSettingsColumns(grdStavke, "SDS_ADDITIONA_DATA", G_Postavke_DB.RM_OBLIGATORY_FILD_NAME, 100, 4, Infragistics.Win.HAlign.Right, vbNullString, False, True, 0, False, False, False, False)
                            Me.grdStavke.ActiveCell = grdStavke.Rows(II).Cells("SDS_ADDITIONA_DATA")
                            Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                            Me.grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)

                            b_ret = False
                            Exit For
                        End If
                    End If
                Next II

                ' Each cost row needs a non-blank OPIS of at most 200 characters. This loop runs
                ' after the item loop whether or not that loop failed.
                For II = 0 To grdZavisni.Rows.Count - 1
                    'OPIS ZAVISKIH TROSKO
                    If (grdZavisni.Rows(II).Cells("OPIS").Value).ToString.Length > 200 Then
                        S_Msg = "Opis zavisnih troškova prešao maksimalni broj karaktera!"
                        grdZavisni.Rows(II).Cells("OPIS").Selected = True

                        b_ret = False
                        Exit For
                    End If
                    'OPIS ZAVISKIH TROSKO
                    If (grdZavisni.Rows(II).Cells("OPIS").Value).ToString.Trim.Length = 0 Then
                        S_Msg = "Unesite opis zavisnog troška!"
                        grdZavisni.Rows(II).Cells("OPIS").Selected = True

                        b_ret = False
                        Exit For
                    End If
                Next II
            End If

            ' A failure with no message, which is the locked-document case, returns False without
            ' a dialog.
            If Not b_ret And S_Msg <> "" Then
                MessageBox.Show(S_Msg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Return b_ret
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Resets header labels and dates only, and leaves m_DODUMENT untouched. The supplier date goes
    ''' back to DBNull.Value, so ValidateFields will ask for it again.
    ''' </summary>
    Public Sub ClearControls()
        txtDescription.Text = ""
        lblDocLabel.Text = ""
        lblSKLADISTA.Text = ""
        lblCompany.Text = ""
        lblSDZ_DOCUMENT_NAME_EXTERNAL.Text = ""
        dtDateDocument.Value = Now
        dtDateDobavljac.Value = System.DBNull.Value

    End Sub

    ''' <summary>
    ''' Stores the ID and its looked-up name on m_DODUMENT, then redraws the item grid. Errors are
    ''' silently dropped, so the ID can be set while the label keeps its old text.
    ''' </summary>
    Public Sub SetSkladiste(ByVal iID As Integer)
        Try
            m_DODUMENT.SKLADISTE_ID = iID
            m_DODUMENT.SKLADISTE_NAME = GetSkladisteName_BySklad_ID(iID)
            lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
            SetDataGridAppearence_STAVKE()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' m_mode is assigned before the Try block so SetGUI_EditMode can read it even when a later
    ''' step throws.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        m_mode = mode
        Try

            Load_Postavke_FINANCE(False)

            ' Binds only while the grid has no columns, so later calls keep the existing table and
            ' view. The DELETED=FALSE filter hides deleted rows without removing them from
            ' m_ds_Stavke.
            If Me.grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_ds_Stavke = CreateStavke_DataSource()
                oDV = New System.Data.DataView(m_ds_Stavke)
                oDV.RowFilter = "DELETED=FALSE"
                Me.grdStavke.DataSource = oDV
            End If

            ' Mode 3 starts a fresh RM_Document, applies the local defaults for cbOtkupniBlok and
            ' the company, and opens the form in edit layout.
            If mode = 3 Then
                m_DODUMENT = New RM_Document()

                If G_Postavke_LOCAL.RM_PRIMKA_OTKUPNI_BLOK Then
                    cbOtkupniBlok.Checked = G_Postavke_LOCAL.RM_OTKUPNI_BLOK_CHECKED
                End If
                LoadProductsValueList()
                ClearControls()
                m_DODUMENT.DOCUMENT_ID = 1

                If G_Postavke_LOCAL.RM_DOC_DEFAULT_COMPANY_ID > 0 Then
                    m_DODUMENT.COMPANY_ID = G_Postavke_LOCAL.RM_DOC_DEFAULT_COMPANY_ID
                    lblCompany.Text = G_Postavke_LOCAL.RM_DOC_DEFAULT_COMPANY
                End If


                ' The cost table is created and bound only the first time and is reused
                ' afterwards.
                If m_ds_ZavisniTroskovi Is Nothing Then
                    m_ds_ZavisniTroskovi = CreateZavisniTrosak_DataSource()
                    Me.grdZavisni.DataSource = m_ds_ZavisniTroskovi
                End If


                Me.lblTitle.Text = "Unos primke"
                ' Item rows are cleared even when the table already existed, so entering mode 3
                ' again starts with an empty list.
                m_ds_Stavke.Rows.Clear()
                SetGUI_EditMode()

            ElseIf mode = 1 Then
                LoadProductsValueList()
                SetGUI_EditMode()

            ElseIf mode = 2 Then

                CreateZavisniTrosak_DataSource()

                ' Mode 2 binds the cost grid to a DELETED=FALSE view only while that grid has no
                ' columns, then shows the read-only layout.
                If Me.grdZavisni.DisplayLayout.Bands(0).Columns.Count = 0 Then

                    m_ds_ZavisniTroskovi = CreateZavisniTrosak_DataSource()
                    Dim oDV_zav As New System.Data.DataView(m_ds_ZavisniTroskovi)
                    oDV_zav.RowFilter = "DELETED=FALSE"
                    Me.grdZavisni.DataSource = oDV_zav

                End If

                SetGUI_ReadOnlyMode()
            End If

            ' Every mode ends here, so grid appearance and totals are refreshed after each mode
            ' change.
            SetDataGridAppearence_STAVKE()
            SetDataGridAppearence_TROSKOVI()
            Recalculate_Document_Data()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Hides the pickers and Save/Cancel, locks the dates, text boxes and both check boxes, and
    ''' widens labels to lblDocLabel's width because no buttons sit beside them.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()

        CancelToolStripMenuItem.Enabled = False
        sc4.Panel2Collapsed = True
        sc1.Panel2Collapsed = False
        Me.btnEdit.Visible = True
        Me.btnSave.Visible = False
        Me.btnCancel.Visible = False
        Me.btnClose.Visible = True

        Me.btnListComp.Visible = False
        Me.btnListContacts.Visible = False
        Me.btnListaSkladista.Visible = False
        Me.btnSNList.Visible = False

        SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateDocument, False)
        SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateDobavljac, False)

        SET_GUI_TEXTBOX(Me.txtDescription, False, False, False)
        SET_GUI_TEXTBOX(Me.txtDobavljacLabel, False, False, False)

        ' CHANGE WIDTH
        Me.lblSKLADISTA.Width = Me.lblDocLabel.Width
        Me.lblCompany.Width = Me.lblDocLabel.Width
        Me.lblContact.Width = Me.lblDocLabel.Width
        Me.lblSN.Width = Me.lblDocLabel.Width

        Me.cbOtkupniBlok.Enabled = False
        Me.cbOtpremnica.Enabled = False

    End Sub

    ''' <summary>
    ''' Shows Save/Cancel and the pickers that editing needs. How much of the header becomes
    ''' editable depends on m_mode and RM_ALLOW_EDIT.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        Me.grdStavke.PerformAction(UltraGridAction.FirstRowInGrid)
        CancelToolStripMenuItem.Enabled = True
        sc4.Panel2Collapsed = False
        sc1.Panel2Collapsed = True
        Me.btnEdit.Visible = False
        Me.btnSave.Visible = True
        Me.btnCancel.Visible = True
        Me.btnClose.Visible = False

        ' A new document (mode 3) or the RM_ALLOW_EDIT setting unlocks the dates and pickers.
        ' Otherwise only the two text boxes stay editable.
        If My.Settings.RM_ALLOW_EDIT Or m_mode = 3 Then
            Me.btnListComp.Visible = True
            Me.btnListContacts.Visible = True
            Me.btnSNList.Visible = True

            SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateDocument, True)
            SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateDobavljac, True)

            SET_GUI_TEXTBOX(Me.txtDescription, True, False, False)
            SET_GUI_TEXTBOX(Me.txtDobavljacLabel, True, False, False)

            ' Each label leaves room for its button plus a 5-pixel gap. For example, lblDocLabel
            ' at 300 with a 25-wide button gives 270.
            Me.lblCompany.Width = Me.lblDocLabel.Width - Me.btnListaSkladista.Width - 5
            Me.lblContact.Width = Me.lblDocLabel.Width - Me.btnListaSkladista.Width - 5
            Me.lblSN.Width = Me.lblDocLabel.Width - Me.btnSNList.Width - 5

            Me.cbOtkupniBlok.Enabled = G_Postavke_LOCAL.RM_PRIMKA_OTKUPNI_BLOK

        Else
            Me.btnListComp.Visible = False
            Me.btnListContacts.Visible = False
            Me.btnSNList.Visible = False

            SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateDocument, False)
            SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateDobavljac, False)

            SET_GUI_TEXTBOX(Me.txtDescription, True, False, False)
            SET_GUI_TEXTBOX(Me.txtDobavljacLabel, True, False, False)

            Me.lblCompany.Width = Me.lblDocLabel.Width
            Me.lblContact.Width = Me.lblDocLabel.Width
            Me.lblSN.Width = Me.lblDocLabel.Width

            Me.cbOtkupniBlok.Enabled = False

        End If


        ' Per row, SDS_ADDITIONA_DATA is editable only where ART_ASK_ADDITIONAL_DATA_NUM is true.
        ' IgnoreRowColActivation lets the cell's own setting override the row and column settings.
        If G_Postavke_DB.RM_OBLIGATORY_FILD_INSERT Then
            Try
                Dim II As Integer
                For II = 0 To grdStavke.Rows.Count - 1
                    If GetValue(grdStavke.Rows(II), "ART_ASK_ADDITIONAL_DATA_NUM") Then
                        Me.grdStavke.Rows(II).Cells("SDS_ADDITIONA_DATA").Activation = Activation.AllowEdit
                        Me.grdStavke.Rows(II).Cells("SDS_ADDITIONA_DATA").IgnoreRowColActivation = True

                    Else
                        Me.grdStavke.Rows(II).Cells("SDS_ADDITIONA_DATA").Activation = Activation.Disabled
                        Me.grdStavke.Rows(II).Cells("SDS_ADDITIONA_DATA").IgnoreRowColActivation = True
                    End If

                Next
            Catch ex As Exception

            End Try

        End If

        ' cbOtpremnica is enabled in every edit layout, unlike cbOtkupniBlok, which follows the
        ' settings above.
        Me.cbOtpremnica.Enabled = True

        ' The warehouse picker appears only for a new document, so an existing document keeps its
        ' warehouse.
        If m_mode = 3 Then
            Me.btnListaSkladista.Visible = True
            Me.lblSKLADISTA.Width = Me.lblDocLabel.Width - Me.btnListaSkladista.Width - 5
        Else
            Me.btnListaSkladista.Visible = False
            Me.lblSKLADISTA.Width = Me.lblDocLabel.Width
        End If

    End Sub

    Public Sub Recalculate_Document_Data()
        Try
            ' UpdateData commits the cell being edited into m_ds_Stavke first, so the sums include
            ' it.
            Me.grdStavke.UpdateData()
            dTotal = 0
            dPDV = 0

            Dim II As Integer

            ' Sums over the table, not the grid, and skips rows marked DELETED. Tax per row is
            ' TOTAL × PDV / 100, so 100 at PDV 25 adds 25. Both sums are rounded to two decimals
            ' only after the loop.
            For II = 0 To m_ds_Stavke.Rows.Count - 1
                If Not GetValue(m_ds_Stavke.Rows(II), "DELETED") Then
                    dTotal = dTotal + GetValue(m_ds_Stavke.Rows(II), "TOTAL")
                    dPDV = dPDV + (GetValue(m_ds_Stavke.Rows(II), "TOTAL") * GetValue(m_ds_Stavke.Rows(II), "PDV")) / 100
                End If
            Next
            dTotal = Math.Round(dTotal, 2)
            dPDV = Math.Round(dPDV, 2)

            ' The count covers grid rows that pass the filter and are not group-by rows, so
            ' deleted and filtered-out rows are excluded.
            Me.grdStavke.Text = "Broj stavki u listi: " + Me.grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

End Class
