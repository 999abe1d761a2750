' Checks and sets up a foreign-currency receipt form that has an item grid (grdStavke), a
' dependent-cost grid (grdZavisni) and a header object (m_DODUMENT). SetMode is the entry point:
' it stores the mode, builds the item table once, then sets up a new document (3), an editable one
' (1) or a read-only one (2). It then restyles both grids and recomputes the totals.
' ValidateFields reads the same m_DODUMENT and grids before saving. ResetTecaj keeps PRICE and
' PRICE_JED_VALUTA consistent through the neTecaj rate.
Imports DRATATO.mod_ENUMS
Imports DRATATO.Mod_Main
Imports DRATATO.mod_DB_CONNECTION
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinDataSource
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinCombo
Imports Infragistics.Win.UltraWinCalcManager
Imports Infragistics.Documents.Excel
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinSchedule

Partial Public Class frm_RM_PRIMKA_VALUTA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the checks in order, and the first failure sets a message, moves focus and jumps to
    ''' end_sub. Any exception shows its message and returns False.
    ''' </summary>
    Function ValidateFields() As Boolean
        Try
            Dim bIsValid As Boolean = True
            Dim sMessage As String = ""
            Dim iLastCommisionKey As Integer

            ' A locked document fails without a message: sMessage stays empty, so end_sub shows no
            ' box and only moves focus.
            If IsDodumentLocked(m_DODUMENT) = True Then
                dtDateDocument.Focus()
                bIsValid = False
                GoTo end_sub
            End If

            ' This check must come before the row loop, because Rows(0) is read below and would
            ' fail on an empty grid.
            If Me.grdStavke.Rows.Count = 0 Then
                sMessage = "Primka treba imati barem jednu stavku!"
                Me.grdStavke.Focus()
                bIsValid = False
                GoTo end_sub
            End If
            If m_DODUMENT.SKLADISTE_ID = 0 Then
                sMessage = "Unesite skladište!"
                Me.btnListaSkladista.Focus()
                bIsValid = False
                GoTo end_sub
            End If
            ' Either a company or a contact is enough; the check fails only when COMPANY_ID is 0
            ' and CONTACT_ID is Guid.Empty.
            If m_DODUMENT.COMPANY_ID = 0 And m_DODUMENT.CONTACT_ID.Equals(Guid.Empty) Then
                sMessage = "Unesite firmu ili kontakt!"
                Me.btnListComp.Focus()
                bIsValid = False
                GoTo end_sub
            End If
            If Check_DBNULL(Me.dtDateDocument.Value) Is Nothing Then
                sMessage = "Unesite datum primke!"
                Me.dtDateDocument.Focus()
                bIsValid = False
                GoTo end_sub
            End If
            If Check_DBNULL(Me.dtDateDobavljac.Value) Is Nothing Then
                sMessage = "Unesite datum dokumenta dobavljača!"
                Me.dtDateDobavljac.Focus()
                bIsValid = False
                GoTo end_sub
            End If
            If Me.txtDobavljacLabel.Text.Trim = "" Then
                sMessage = "Unesite broj dokumenta dobavljača!"
                Me.txtDobavljacLabel.Focus()
                bIsValid = False
                GoTo end_sub
            End If
            ' The match is enforced only when an incoming-invoice company is set. For example, 5
            ' against 7 fails, while 0 skips the check.
            If m_DODUMENT.ULAZNI_RACUN_COMPANY_ID > 0 And m_DODUMENT.ULAZNI_RACUN_COMPANY_ID <> m_DODUMENT.COMPANY_ID Then
                sMessage = "Postavljena firma za ulazni račun nije jednaka postavljenoj firmi u primci!"
                Me.btnListComp.Focus()
                bIsValid = False
                GoTo end_sub
            End If


            ' The first row's commission flag is the baseline. Each row is compared with it, so
            ' all rows must share one value.
            iLastCommisionKey = Me.grdStavke.Rows(0).Cells("ART_IS_KOMISIJA").Value
            Dim ix As Integer
            Dim ik As Integer
            ik = 0
            ' Exit For only leaves this loop, so the dependent-cost checks below still run, and a
            ' failure there replaces sMessage.
            For ix = 0 To Me.grdStavke.Rows.Count - 1
                Dim iNewComisionKey As Integer = Me.grdStavke.Rows(ix).Cells("ART_IS_KOMISIJA").Value
                ' The length check runs before the ElseIf chain. A 1001-character description
                ' fails and the message ends with "1001 / 1000".
                If Me.grdStavke.Rows(ix).Cells("OPIS").Value.ToString.Length > 1000 Then
                    sMessage = "Opis stavke prešao maksimalni broj karaktera!" : sMessage &= vbCrLf & Me.grdStavke.Rows(ix).Cells("OPIS").Value.ToString.Length.ToString & " / 1000"
                    Me.grdStavke.Rows(ix).Cells("OPIS").Selected = True
                    bIsValid = False
                    Exit For
                End If

                ' A negative margin is accepted when RM_ALLOW_NAB_PRICE_0 is set or
                ' _IS_MATERIJALNO is true. Only the first failing check of this chain is reported
                ' for a row.
                If Me.grdStavke.Rows(ix).Cells("MARZA").Value < 0 And G_Postavke_LOCAL.RM_ALLOW_NAB_PRICE_0 = False And Me._IS_MATERIJALNO = False Then
                    sMessage = "Nije dozvoljena negativna marža na stavci!"
                    ' The offending cell is made active and passed through edit mode so the user
                    ' lands on it.
                    Me.grdStavke.ActiveCell = Me.grdStavke.Rows(ix).Cells("MARZA")
                    Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                    Me.grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)

                    bIsValid = False
                    Exit For
                ElseIf Me.grdStavke.Rows(ix).Cells("PRICE").Value = 0 And G_Postavke_LOCAL.RM_ALLOW_NAB_PRICE_0 = False Then
                    sMessage = "Nije postavljena nabavna cijena!"
                    Me.grdStavke.ActiveCell = Me.grdStavke.Rows(ix).Cells("PRICE")
                    Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                    Me.grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
                    bIsValid = False
                    Exit For
                ElseIf Me.grdStavke.Rows(ix).Cells("RABAT").Value < 0 Then
                    sMessage = "Nije dozvoljen negativan rabat!"
                    Me.grdStavke.ActiveCell = Me.grdStavke.Rows(ix).Cells("RABAT")
                    Me.grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                    Me.grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)

                    bIsValid = False
                    Exit For
                ElseIf iNewComisionKey <> iLastCommisionKey Then
                    sMessage = "Nije dozvoljeno mješanje komisionih i vlastitih artikala u istoj primci!"
                    Me.grdStavke.ActiveRow = Me.grdStavke.Rows(ix)
                    bIsValid = False
                    Exit For
                End If
            Next

            ' Dependent-cost descriptions are limited to 200 characters and must not be blank.
            ' Whitespace alone counts as blank because of Trim.
            For ik = 0 To Me.grdZavisni.Rows.Count - 1
                If Me.grdZavisni.Rows(ik).Cells("OPIS").Value.ToString.Length > 200 Then
                    sMessage = "Opis zavisnih troškova prešao maksimalni broj karaktera!"
                    Me.grdZavisni.Rows(ik).Cells("OPIS").Selected = True
                    bIsValid = False
                    GoTo end_sub
                ElseIf Me.grdZavisni.Rows(ik).Cells("OPIS").Value.ToString.Trim.Length = 0 Then
                    sMessage = "OUnesite opis zavisnog troška!"
                    Me.grdZavisni.Rows(ik).Cells("OPIS").Selected = True
                    bIsValid = False
                    GoTo end_sub
                End If
            Next

end_sub:
            ' The box appears only for failures that set a message.
            If bIsValid = False And sMessage <> "" Then System.Windows.Forms.MessageBox.Show(sMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return bIsValid
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Resets the header for a new document. The document date becomes the current time, and the
    ''' supplier date is cleared, so ValidateFields will require it.
    ''' </summary>
    Sub ClearControls()
        Me.txtDescription.Text = ""

        Me.lblDocLabel.Text = ""
        Me.lblUserCreated.Text = ""
        Me.lblSKLADISTA.Text = ""
        Me.lblCompany.Text = ""
        Me.lblDateCreated.Text = ""

        Me.dtDateDocument.Value = Now()
        Me.dtDateDobavljac.Value = DBNull.Value

    End Sub

    ''' <summary>
    ''' Stores the warehouse id and its looked-up name on the document, shows the name, then
    ''' reapplies the item grid appearance. Any error is swallowed silently.
    ''' </summary>
    Sub SetSkladiste(ByVal iID As Integer)
        Try
            Me.m_DODUMENT.SKLADISTE_ID = iID
            Me.m_DODUMENT.SKLADISTE_NAME = GetSkladisteName_BySklad_ID(iID)
            Me.lblSKLADISTA.Text = Me.m_DODUMENT.SKLADISTE_NAME

            SetDataGridAppearence_STAVKE()
        Catch ex As Exception

        End Try
    End Sub

    Sub SetMode(ByVal mode As Integer)
        ' m_mode is stored first because SetGUI_EditMode reads it.
        Me.m_mode = mode


        Try
            Load_Postavke_FINANCE(False)
            ' The item table is built only while the grid has no columns, so repeated calls reuse
            ' the same table. The view hides rows flagged DELETED.
            If Me.grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_ds_Stavke = CreateStavke_DataSource()
                Me.oDV = New DataView(m_ds_Stavke)
                oDV.RowFilter = "DELETED=FALSE"
                Me.grdStavke.DataSource = oDV
            End If

            If mode = 3 Then 'novi dokument


                ' Mode 3 replaces the document object, so values from a previously shown receipt
                ' do not carry over.
                Me.m_DODUMENT = New RM_Document

                LoadProductsValueList()

                ClearControls()

                Me.m_DODUMENT.DOCUMENT_ID = 1

                If G_Postavke_LOCAL.RM_DOC_DEFAULT_COMPANY_ID > 0 Then
                    Me.m_DODUMENT.COMPANY_ID = G_Postavke_LOCAL.RM_DOC_DEFAULT_COMPANY_ID
                    Me.lblCompany.Text = G_Postavke_LOCAL.RM_DOC_DEFAULT_COMPANY
                End If

                ' For a new document, the dependent-cost table is created and bound only once, and
                ' here it is bound directly without a DELETED filter.
                If Me.m_ds_ZavisniTroskovi Is Nothing Then
                    Me.m_ds_ZavisniTroskovi = CreateZavisniTrosak_DataSource()
                    Me.grdZavisni.DataSource = Me.m_ds_ZavisniTroskovi
                End If

                Me.lblTitle.Text = "Unos primke"
                ' Empties the shared item table, which survives between documents because of the
                ' check above.
                m_ds_Stavke.Rows.Clear()


                SetGUI_EditMode()
            ElseIf mode = 1 Then
                ' Mode 1 keeps the loaded data and only refreshes the product list and the editing
                ' layout.
                LoadProductsValueList()
                SetGUI_EditMode()
            ElseIf mode = 2 Then
                CreateZavisniTrosak_DataSource()
                ' In mode 2 the dependent costs are bound through a view that hides DELETED rows,
                ' but only while the grid has no columns yet.
                If Me.grdZavisni.DisplayLayout.Bands(0).Columns.Count = 0 Then
                    Me.m_ds_ZavisniTroskovi = CreateZavisniTrosak_DataSource()
                    Dim oDV_ZMT As New DataView(m_ds_ZavisniTroskovi)
                    oDV_ZMT.RowFilter = "DELETED=FALSE"
                    Me.grdZavisni.DataSource = oDV_ZMT
                End If
                SetGUI_ReadOnlyMode()
            End If

            ' These calls run for every mode value, including values other than 1–3.
            SetDataGridAppearence_STAVKE()
            SetDataGridAppearence_TROSKOVI()

            Recalculate_Document_Data()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Hides all editing buttons and shows pan4. SplitContainer1 shrinks by pan4's width plus a
    ''' 5-pixel gap. The labels take the full width because their picker buttons are hidden.
    ''' </summary>
    Sub SetGUI_ReadOnlyMode()
        Me.CancelToolStripMenuItem.Enabled = False
        Me.SplitContainer1.Size = New Size(Me.panMain.Width - Me.pan4.Width - 5, Me.panMain.Height)
        Me.SplitContainer3.Panel2Collapsed = True
        Me.pan4.Visible = True

        Me.btnEdit.Visible = True
        Me.btnSave.Visible = False
        Me.btnCancel.Visible = False
        Me.btnClose.Visible = True
        Me.btnListComp.Visible = False
        Me.btnListContacts.Visible = False
        Me.btnListaSkladista.Visible = False
        Me.btnListValute.Visible = False


        SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateDocument, False)
        SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateDobavljac, False)
        SET_GUI_TEXTBOX(Me.txtDescription, False, False, False)
        SET_GUI_TEXTBOX(Me.txtDobavljacLabel, False, False, False)
        SET_GUI_NUMERIC_EDITOR(Me.neTecaj, False, True, 6)

        Me.lblSKLADISTA.Width = Me.lblDocLabel.Width
        Me.lblCompany.Width = Me.lblDocLabel.Width
        Me.lblContact.Width = Me.lblDocLabel.Width



    End Sub

    Sub SetGUI_EditMode()

        ' Acts on the item grid before the buttons and editors are switched for editing.
        Me.grdStavke.PerformAction(CType(39, UltraGridAction))

        Me.CancelToolStripMenuItem.Enabled = True
        Me.SplitContainer1.Size = Me.panMain.Size
        Me.SplitContainer3.Panel2Collapsed = False
        Me.pan4.Visible = False
        Me.btnEdit.Visible = False
        Me.btnSave.Visible = True
        Me.btnCancel.Visible = True
        Me.btnClose.Visible = False


        ' The header dates, the exchange rate and the company, contact and currency pickers are
        ' editable only when RM_ALLOW_EDIT is set or the receipt is new.
        If My.Settings.RM_ALLOW_EDIT = True Or Me.m_mode = 3 Then
            Me.btnListComp.Visible = True
            Me.btnListContacts.Visible = True
            Me.btnListValute.Visible = True

            SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateDocument, True)
            SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateDobavljac, True)
            SET_GUI_TEXTBOX(Me.txtDescription, True, False, False)
            SET_GUI_TEXTBOX(Me.txtDobavljacLabel, True, False, False)
            SET_GUI_NUMERIC_EDITOR(Me.neTecaj, True, True, 6)
            Me.lblCompany.Width = Me.lblDocLabel.Width - Me.btnListaSkladista.Width - 5
            Me.lblContact.Width = Me.lblDocLabel.Width - Me.btnListaSkladista.Width - 5

        Else
            Me.btnListComp.Visible = False
            Me.btnListContacts.Visible = False
            Me.btnListValute.Visible = False

            SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateDocument, False)
            SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateDobavljac, False)
            ' In this restricted branch, the description and supplier document number stay
            ' editable while the dates and the rate are locked.
            SET_GUI_TEXTBOX(Me.txtDescription, True, False, False)
            SET_GUI_TEXTBOX(Me.txtDobavljacLabel, True, False, False)
            SET_GUI_NUMERIC_EDITOR(Me.neTecaj, False, True, 6)
            Me.lblCompany.Width = Me.lblDocLabel.Width - Me.btnListaSkladista.Width - 5
            Me.lblContact.Width = Me.lblDocLabel.Width - Me.btnListaSkladista.Width - 5

        End If


        ' The warehouse picker exists only for a new receipt, so the warehouse cannot change once
        ' the document exists.
        If Me.m_mode = 3 Then
            Me.btnListaSkladista.Visible = True
            Me.lblSKLADISTA.Width = Me.lblDocLabel.Width - Me.btnListaSkladista.Width - 5
        Else
            Me.btnListaSkladista.Visible = False
            Me.lblSKLADISTA.Width = Me.lblDocLabel.Width
        End If

    End Sub

    ''' <summary>
    ''' UpdateData commits pending grid edits so the table holds current values. Then TOTAL is
    ''' summed, and VAT is summed as TOTAL*PDV/100. For example, TOTAL 100 at PDV 25 adds 25.
    ''' Rounding happens once after summing, not per row.
    ''' </summary>
    Sub Recalculate_Document_Data()
        'mora se šarafiti 2 cifre, da se pokaže ok konačna suma na 2 cifre
        Try
            Me.grdStavke.UpdateData()

            Me.dTotal = 0
            Me.dPDV = 0
            Dim ix As Integer

            For ix = 0 To Me.m_ds_Stavke.Rows.Count - 1
                ' The loop walks the table rather than the filtered view, so the DELETED flag has
                ' to be checked here.
                If Not GetValue(Me.m_ds_Stavke.Rows(ix), "DELETED") Then
                    Me.dTotal += GetValue(Me.m_ds_Stavke.Rows(ix), "TOTAL")
                    Me.dPDV += ((GetValue(Me.m_ds_Stavke.Rows(ix), "TOTAL") * GetValue(Me.m_ds_Stavke.Rows(ix), "PDV")) / 100)
                End If


            Next

            Me.dTotal = Math.Round(Me.dTotal, 2)
            Me.dPDV = Math.Round(Me.dPDV, 2)

            ' The count uses the grid rows that pass its filter, excluding group-by rows.
            Me.grdStavke.Text = "Broj stavki u listi: " & Me.grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Rows without a currency unit price get one from PRICE divided by the rate. For example, 75
    ''' at 7.5 gives 10. Rows that have one get PRICE recomputed as currency price times rate, so 10
    ''' at 7.5 gives 75. Both results are rounded to 2 places, and errors are swallowed.
    ''' </summary>
    Sub ResetTecaj()
        Try
            Dim ix As Integer
            For ix = 0 To Me.grdStavke.Rows.Count - 1
                If Me.grdStavke.Rows(ix).Cells("PRICE_JED_VALUTA").Value.Equals(DBNull.Value) Then
                    Me.grdStavke.Rows(ix).Cells("PRICE_JED_VALUTA").Value = Math.Round(Me.grdStavke.Rows(ix).Cells("PRICE").Value / Me.neTecaj.Value, 2)
                Else
                    Me.grdStavke.Rows(ix).Cells("PRICE").Value = Math.Round(Me.grdStavke.Rows(ix).Cells("PRICE_JED_VALUTA").Value * Me.neTecaj.Value, 2)
                End If

            Next
        Catch ex As Exception


        End Try

    End Sub

End Class
