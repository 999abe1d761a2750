' Validates a service order and switches its form between new, edit and read-only modes.
' ValidateFields checks m_Nalog and the form's controls in a fixed order, reports only the first
' failure, and calls CAN_CLOSE_NALOG, which opens a lookup dialog to compare warehouse quantities
' when the chosen status is final. SetMode stores m_mode, binds grdStavke to a view of
' m_dtDataSource and, for a new order, builds a fresh m_Nalog that SetPredefiniranePostavke fills
' from settings. SetGUI_EditMode and SetGUI_ReadOnlyMode are mirror images that toggle buttons,
' widths and editability.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.BASE_Data_Program
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_SER_ServisniNalog_BASE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when no rule in the ElseIf chain fails and every live grid row passes the
    ''' item checks. The chain stops at the first failing rule, so the user sees one message at a
    ''' time and must fix the problems in this order.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim bReturn As Boolean = True
            ' Cleared only by the two text-box rules, so no Enter keystroke is sent into those
            ' boxes after the message closes.
            Dim bSetFocus As Boolean = True
            Dim sMessage As String = ""

            ' VB's And evaluates both sides. Validation fails only when neither a company nor a
            ' contact is set; either one alone is enough.
            If m_Nalog.COMPANY_ID = 0 And m_Nalog.CONTACT_ID.Equals(Guid.Empty) Then
                sMessage = "Odaberite kontakt osobu ili firmu!"
                btnListContacts.Focus()
                bReturn = False

            ElseIf txtPredmetServisa.Text.Trim = "" Then
                sMessage = "Unesite predmet servisa!"
                txtPredmetServisa.Focus()
                bReturn = False
                bSetFocus = False

            ElseIf txtOpisKvara.Text.Trim = "" And G_Postavke_LOCAL.SER_ALLOW_SAVE_WITHOUT_DESCRIPTION = False Then
                sMessage = "Unesite opis kvara!"
                txtOpisKvara.Focus()
                bReturn = False

            ElseIf m_Nalog.VRSTA_ID = 0 Then
                sMessage = "Odaberite vrstu naloga!"
                btnListNalogType.Focus()
                bReturn = False

            ElseIf m_Nalog.STATUS_ID = 0 Then
                sMessage = "Odaberite status naloga!"
                btnListNalogStatus.Focus()
                bReturn = False

            ElseIf m_Nalog.USR_ID_ODRADIO = 0 And G_Postavke_DB.SER_ASSIGN_USER_BEFORE_BILL = False Then
                sMessage = "Odaberite odgovornog korisnika!"
                btnListUsers.Focus()
                bReturn = False

            ElseIf m_Nalog.OrganisationUnitID = 0 Then
                sMessage = "Odaberite organizacijsku jedinicu!"
                btnListOrganizationUnits.Focus()
                bReturn = False


            ElseIf Check_DBNULL(dtDatePrijem.Value) Is Nothing Then
                sMessage = "Unesite datum prijema!"
                dtDatePrijem.Focus()
                bReturn = False


            ElseIf Check_DBNULL(dtDateRokIsporuke.Value) Is Nothing And G_Postavke_DB.SER_DATE_ZAVRSETKA_MANDATORY = True Then
                sMessage = "Unesite datum roka isporuke!"
                dtDateRokIsporuke.Focus()
                bReturn = False

            ElseIf Check_DBNULL(dtDateObavjesti.Value) IsNot Nothing AndAlso DateToMinHour(CDate(dtDateObavjesti.Value)) < DateToMinHour(CDate(dtDatePrijem.Value)) Then
                sMessage = "Datum obavijesti ne može biti manji od datuma prijema!"
                dtDateObavjesti.Focus()
                bReturn = False

            ElseIf Check_DBNULL(dtDateFinished.Value) IsNot Nothing AndAlso DateToMinHour(CDate(dtDateFinished.Value)) < DateToMinHour(CDate(dtDatePrijem.Value)) Then
                sMessage = "Datum isporuke ne može biti manji od datuma prijema!"
                dtDateFinished.Focus()
                bReturn = False

            ElseIf G_Postavke_DB.SER_CHECK_ROBA_IN_NALOG_FACTURED_FINAL_STATUS = True AndAlso Me.CAN_CLOSE_NALOG(bCheckRobaFactured:=True, bCheckRobaRelised:=False) = False Then
                sMessage = "Kod prebacivanja naloga u krajnji status sav fakturirani materijal mora biti razdužen sa skladišta!"
                btnListNalogStatus.Focus()
                bReturn = False

            ElseIf G_Postavke_DB.SER_CHECK_ROBA_ON_FINAL_STATUS = True AndAlso Me.CAN_CLOSE_NALOG(bCheckRobaFactured:=False, bCheckRobaRelised:=True) = False Then
                    sMessage = "Kod prebacivanja naloga u krajnji status sav materijal mora biti razdužen sa skladišta!"
                    btnListNalogStatus.Focus()
                    bReturn = False


            ElseIf txtOpisKvara.Text.IndexOf("XXXX") <> -1 Then
                sMessage = "Potrebno je 'XXXX' zamjeniti sa stvarnim unosom!"
                txtOpisKvara.Focus()
                bReturn = False
                bSetFocus = False

            Else
                ' Item rows are checked only after every header rule passes. Rows flagged DELETED
                ' and the grid's add-row are skipped. The first failing row has its OPIS cell
                ' selected and ends the loop.
                For intRow As Integer = 0 To grdStavke.Rows.Count - 1
                    If Not GetValue(grdStavke.Rows(intRow), "DELETED") And
                        Not grdStavke.Rows(intRow).IsAddRow Then
                        'provjera opisa
                        If grdStavke.Rows(intRow).Cells("OPIS").Value.ToString.Length > 1000 Then
                            sMessage = "Opis stavke prešao maksimalni broj karaktera!"
                            sMessage = sMessage & vbNewLine & grdStavke.Rows(intRow).Cells("OPIS").Value.ToString.Length.ToString & " / 1000"
                            grdStavke.Rows(intRow).Cells("OPIS").Selected = True
                            bReturn = False
                            Exit For
                        End If

                        If grdStavke.Rows(intRow).Cells("OPIS").Value.ToString.Trim.Length = 0 Then
                            sMessage = "Obavezan upis polja polja 'Opis'!"
                            grdStavke.Rows(intRow).Cells("OPIS").Selected = True
                            bReturn = False
                            Exit For
                        End If

                    End If
                Next
            End If


            ' Every failing branch sets a message, so a False result always shows one dialog.
            If bReturn = False And sMessage <> "" Then
                MessageBox.Show(sMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' SendKeys queues an Enter keystroke for whatever control holds focus once the
                ' dialog closes.
                If bSetFocus = True Then SendKeys.Send("{ENTER}")

            End If

            Return bReturn
        Catch ex As Exception
            ' An unexpected error shows its message and returns False, so the save is blocked.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True without any query when the status loaded from STATUS_ID is not final. When both
    ''' flags are True, only the released-goods check runs, because the branches are ElseIf. Both
    ''' checks run a frm_BASE_DB_Get action filtered by the order ID and read the rows from ResObj
    ''' as a DataTable.
    ''' </summary>
    Private Function CAN_CLOSE_NALOG(bCheckRobaFactured As Boolean, bCheckRobaRelised As Boolean) As Boolean
        Dim bReturn As Boolean = True

        Try
            Dim nalog_status As SER_Status = New SER_Status(m_Nalog.STATUS_ID)

            If nalog_status.IS_FINAL Then

                If bCheckRobaRelised Then

                    ' Action 1009 is run through a modal dialog. Its result is read only when isOK
                    ' is set.
                    Dim frm As frm_BASE_DB_Get = New frm_BASE_DB_Get
                    Dim filter As BASE_FILTER = New BASE_FILTER
                    filter.SERVISNI_NALOG_ID = m_Nalog.ID
                    frm.SetAction(1009, filter)
                    frm.ShowDialog()

                    If frm.isOK Then
                        Dim dt As DataTable = frm.ResObj
                        For x As Integer = 0 To dt.Rows.Count - 1
                            ' Any non-zero ODSTUPANJE, positive or negative, fails the check.
                            If Not GetValue(dt.Rows(x), "ODSTUPANJE") = 0 Then
                                bReturn = False
                                Exit For
                            End If
                        Next
                    Else
                        ' A failed lookup shows its error and sets bReturn False, so the status
                        ' change is blocked.
                        MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        bReturn = False
                    End If

                    ' The dialog is disposed once its result has been read, on both the success
                    ' and the error path.
                    frm.Dispose()

                ElseIf bCheckRobaFactured Then

                    Dim frm As frm_BASE_DB_Get = New frm_BASE_DB_Get
                    Dim filter As BASE_FILTER = New BASE_FILTER
                    filter.SERVISNI_NALOG_ID = m_Nalog.ID
                    ' Action 609 gives the rows compared against invoiced quantities.
                    frm.SetAction(609, filter)
                    frm.ShowDialog()

                    If frm.isOK Then
                        Dim dt As DataTable = frm.ResObj
                        For x As Integer = 0 To dt.Rows.Count - 1
                            ' Unlike the released check, only a positive ODSTUPANJE fails here, so
                            ' negative values pass.
                            If GetValue(dt.Rows(x), "ODSTUPANJE") > 0 Then
                                bReturn = False
                                Exit For
                            End If
                        Next
                    Else
                        MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        bReturn = False
                    End If

                    frm.Dispose()
                End If
            End If
        Catch ex As Exception
            ' An exception counts as a failed check, so the order is not closed.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            bReturn = False
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' Resets the fault description and the display labels. Other text boxes, the dates and
    ''' lblOrganizationUnit keep their contents.
    ''' </summary>
    Public Sub ClearControls()

        txtOpisKvara.Text = ""
        lblPonuda.Text = ""
        lblBill.Text = ""
        lblCompany.Text = ""
        lblContact.Text = ""
        lblNalogType.Text = ""
        lblNalogStatus.Text = ""
        lblNalogType.Text = ""
        lblUserAssigned.Text = ""

    End Sub

    ''' <summary>
    ''' Fills m_Nalog and the matching labels from local default settings, so m_Nalog must already
    ''' exist. A default service user takes precedence over assigning the logged-in user. The
    ''' organisation unit always follows whichever user was assigned. Exceptions are swallowed, so a
    ''' failure leaves the values set so far in place and raises no message.
    ''' </summary>
    Public Sub SetPredefiniranePostavke()
        Try
            If G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER_ID <> 0 Then
                lblUserAssigned.Text = G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER
                m_Nalog.USR_ID_ODRADIO = G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER_ID

                ' When the default user is the logged-in user, the organisation unit is read from
                ' memory. Otherwise it comes from a BASE_User built from the default ID.
                If G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER_ID = G_Korisnik_Logged.ID Then
                    lblOrganizationUnit.Text = G_Korisnik_Logged.OrganisationUnit
                    m_Nalog.OrganisationUnitID = G_Korisnik_Logged.OrganisationUnitID
                Else
                    Dim us As BASE_User = New BASE_User(G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER_ID)
                    lblOrganizationUnit.Text = us.OrganisationUnit
                    m_Nalog.OrganisationUnitID = us.OrganisationUnitID
                End If


            ElseIf G_Postavke_LOCAL.SER_SET_LOGED_USER_AS_ASSIGNED = True Then
                lblUserAssigned.Text = G_Korisnik_Logged.NAZIV
                m_Nalog.USR_ID_ODRADIO = G_Korisnik_Logged.ID
                lblOrganizationUnit.Text = G_Korisnik_Logged.OrganisationUnit
                m_Nalog.OrganisationUnitID = G_Korisnik_Logged.OrganisationUnitID
            End If


            ' A zero default ID means no default, and the status stays unset. The same applies to
            ' the order type below.
            If G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS_ID <> 0 Then
                lblNalogStatus.Text = G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS
                m_Nalog.STATUS_ID = G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS_ID
            End If

            If G_Postavke_LOCAL.SER_DEFAULT_NALOG_VRSTA_ID <> 0 Then
                lblNalogType.Text = G_Postavke_LOCAL.SER_DEFAULT_NALOG_VRSTA
                m_Nalog.VRSTA_ID = G_Postavke_LOCAL.SER_DEFAULT_NALOG_VRSTA_ID
            End If

            If G_Postavke_LOCAL.SER_OFFSET_DATE_PLAN_END <> 0 Then
                ' The due date is the current date and time plus the offset. For example, an
                ' offset of 7 gives exactly seven days from now, time of day included.
                dtDateRokIsporuke.Value = Now.AddDays(G_Postavke_LOCAL.SER_OFFSET_DATE_PLAN_END)
            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Mode 3 starts a new order, mode 1 adds an item row in edit mode, and mode 2 is read-only.
    ''' Any other value only rebinds the grid and reapplies its appearance. m_mode is stored before
    ''' the Try, so it changes even if the rest fails.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        m_mode = mode
        Try


            ' The data table is created only while the grid has no columns, which happens on the
            ' first call. Later calls reuse m_dtDataSource.
            If Me.grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then m_dtDataSource = CreateAccount_DataSource()

            ' Rows marked DELETED stay in the table but are hidden by the view, which is why
            ' ValidateFields still tests the DELETED flag.
            Dim view As DataView = New DataView(m_dtDataSource)
            view.RowFilter = "DELETED=FALSE"
            Me.grdStavke.DataSource = view

            If mode = 3 Then

                ' The order of steps matters. m_Nalog must be recreated before
                ' SetPredefiniranePostavke, which writes defaults into it. Creating it afterwards
                ' would discard those defaults.
                Me.ClearData()
                Console.WriteLine(Now.ToString("mm:ss.ffff") + " SET MODE 1 ")

                Call LoadProductsValueList()

                Call ClearControls()
                dtDatePrijem.Value = Now
                m_Nalog = New SER_Nalog
                ' A TIP_ID of 1 marks this as a service order, according to the inline comment.
                m_Nalog.TIP_ID = 1 'Servisni nalog

                SetPredefiniranePostavke()

                m_Nalog.USR_ID_CREATED = G_Korisnik_Logged.ID

                ' If no table exists, the grid is bound directly to the new table rather than to a
                ' filtered view.
                If m_dtDataSource Is Nothing Then
                    m_dtDataSource = CreateAccount_DataSource()
                    Me.grdStavke.DataSource = m_dtDataSource
                End If

                lblTitle.Text = "Unos servisnog naloga"
                ' Clearing the table also empties the grid, because the bound view reads from this
                ' same table.
                m_dtDataSource.Rows.Clear()

                Console.WriteLine(Now.ToString("mm:ss.ffff") + " SET MODE2 ")

                SetGUI_EditMode()

            ElseIf mode = 1 Then

                Call LoadProductsValueList()
                ' Mode 1 inserts a new item row through the grid's AddNew action.
                grdStavke.PerformAction(UltraGridAction.AddNew)

                SetGUI_EditMode()

            ElseIf mode = 2 Then

                SetGUI_ReadOnlyMode()
            End If

            ' The grid appearance is reapplied after every mode change, including unknown modes.
            SetDataGridAppearence()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Collapses the right-hand panel, shows pan4 and shrinks SplitContainer1 to leave room for it
    ''' with a 5-pixel gap. Because the pick buttons are hidden, the labels widen to the full width
    ''' of their reference controls.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        SplitContainer2.Panel2Collapsed = True

        Me.ActiveControl = btnClose
        CancelToolStripMenuItem.Enabled = False
        SplitContainer1.Size = New Size(Me.panMain.Width - Me.pan4.Width - 5, Me.panMain.Height)
        pan4.Visible = True

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True

        lblCompany.Width = txtPredmetDodaci.Width
        lblContact.Width = txtPredmetDodaci.Width
        lblNalogStatus.Width = dtDateObavjesti.Width
        lblNalogType.Width = dtDateObavjesti.Width
        lblUserAssigned.Width = dtDateObavjesti.Width
        txtPredmetServisa.Width = txtPredmetModel.Width
        lblOrganizationUnit.Width = dtDateObavjesti.Width

        SET_GUI_FORM_CALENDAR_COMBO(dtPredmetKupnja, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateFinished, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtDatePrijem, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateObavjesti, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtDatePickUP, False)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateRokIsporuke, False)

        ' Each text box gets False for all three SET_GUI_TEXTBOX flags here, while the edit mode
        ' passes True for the first flag.
        SET_GUI_TEXTBOX(txtPredmetServisa, False, False, False)
        SET_GUI_TEXTBOX(txtPredmetDodaci, False, False, False)
        SET_GUI_TEXTBOX(txtPredmetModel, False, False, False)
        SET_GUI_TEXTBOX(txtPredmetSerijskiBroj, False, False, False)
        SET_GUI_TEXTBOX(txtOpisKvara, False, False, False)
        SET_GUI_TEXTBOX(txtNapomena, False, False, False)
        SET_GUI_TEXTBOX(txtNapomena_INTERNA, False, False, False)
        SET_GUI_TEXTBOX(txtPrijemniBroj, False, False, False)
        SET_GUI_TEXTBOX(txtLokacija, False, False, False)

        btnListComp.Visible = False
        btnListContacts.Visible = False
        btnListUsers.Visible = False
        btnListNalogType.Visible = False
        btnListNalogStatus.Visible = False
        btnListOrganizationUnits.Visible = False
        btnListRadnje.Visible = False
        btnListPred.Visible = False

        lblTitle3.Width = UltraTabControl2.Width
    End Sub
    ''' <summary>
    ''' Mirrors the read-only layout. SplitContainer1 fills panMain, and each label is shortened by
    ''' the button width plus 5 pixels so the pick buttons fit beside it. The Console lines only
    ''' print minute:second timestamps as the steps run.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        SplitContainer2.Panel2Collapsed = False
        Console.WriteLine(Now.ToString("mm:ss.ffff") + " SET MODE 3 ")

        Me.ActiveControl = btnListComp

        CancelToolStripMenuItem.Enabled = True
        SplitContainer1.Size = Me.panMain.Size
        pan4.Visible = False

        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False


        lblCompany.Width = txtPredmetDodaci.Width - btnListComp.Width - 5
        lblContact.Width = txtPredmetDodaci.Width - btnListComp.Width - 5
        lblNalogStatus.Width = dtDateObavjesti.Width - btnListComp.Width - 5
        lblNalogType.Width = dtDateObavjesti.Width - btnListComp.Width - 5
        lblUserAssigned.Width = dtDateObavjesti.Width - btnListComp.Width - 5
        lblOrganizationUnit.Width = dtDateObavjesti.Width - btnListComp.Width - 5
        txtPredmetServisa.Width = txtPredmetModel.Width - btnListComp.Width - 5


        Console.WriteLine(Now.ToString("mm:ss.ffff") + " SET MODE 4 ")
        SET_GUI_FORM_CALENDAR_COMBO(dtPredmetKupnja, True)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateFinished, True)
        SET_GUI_FORM_CALENDAR_COMBO(dtDatePrijem, True)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateObavjesti, True)
        SET_GUI_FORM_CALENDAR_COMBO(dtDatePickUP, True)
        SET_GUI_FORM_CALENDAR_COMBO(dtDateRokIsporuke, True)

        Console.WriteLine(Now.ToString("mm:ss.ffff") + " SET MODE 4,5 ")

        ' Only four of the six date controls are made visible explicitly here. dtDatePickUP and
        ' dtDateRokIsporuke are only enabled.
        dtPredmetKupnja.Visible = True
        dtDateFinished.Visible = True
        dtDatePrijem.Visible = True
        dtDateObavjesti.Visible = True

        Console.WriteLine(Now.ToString("mm:ss.ffff") + " SET MODE 5 ")

        SET_GUI_TEXTBOX(txtPredmetServisa, True, False, False)
        SET_GUI_TEXTBOX(txtPredmetDodaci, True, False, False)
        SET_GUI_TEXTBOX(txtPredmetModel, True, False, False)
        SET_GUI_TEXTBOX(txtPredmetSerijskiBroj, True, False, False)
        SET_GUI_TEXTBOX(txtOpisKvara, True, False, False)
        SET_GUI_TEXTBOX(txtNapomena, True, False, False)
        SET_GUI_TEXTBOX(txtNapomena_INTERNA, True, False, False)
        SET_GUI_TEXTBOX(txtPrijemniBroj, True, False, False)
        SET_GUI_TEXTBOX(txtLokacija, True, False, False)

        Console.WriteLine(Now.ToString("mm:ss.ffff") + " SET MODE 6 ")

        btnListComp.Visible = True
        btnListContacts.Visible = True
        btnListUsers.Visible = True
        btnListNalogType.Visible = True
        btnListNalogStatus.Visible = True
        btnListOrganizationUnits.Visible = True
        btnListRadnje.Visible = True
        btnListPred.Visible = True

        ' The title is shortened so that btnListRadnje fits beside it.
        lblTitle3.Width = UltraTabControl2.Width - btnListRadnje.Width - 5
        Console.WriteLine(Now.ToString("mm:ss.ffff") + " SET MODE 7 ")

        ' The first date button of dtDateFinished is set to the current date each time edit mode
        ' is entered.
        With dtDateFinished.DateButtons.Item(0)
            .Type = 5
            .Date = Now
        End With
    End Sub

End Class
