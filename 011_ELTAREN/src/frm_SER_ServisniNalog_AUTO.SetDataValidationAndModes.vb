' Code-behind for the service order form, covering how its fields are checked, copied into the
' order and shown in each mode. SetMode runs first: it binds the item grid to a view of
' m_dtDataSource, starts a new SER_Nalog in mode 3, and makes the screen editable (modes 1 and 3)
' or read-only (mode 2). Before a save, ValidateFields is expected to pass. SetData then copies
' the form into m_Nalog and recalculates it. The shared state is m_mode, m_Nalog and
' m_dtDataSource, and SetData reads m_mode to decide how the creator is set.
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.Mod_Main
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Documents.Excel
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.Misc

Partial Public Class frm_SER_ServisniNalog_AUTO
    Inherits System.Windows.Forms.Form

#Region "Shared Functions"

    ''' <summary>
    ''' Returns False when user authentication fails or an exception occurs. An authentication
    ''' failure does not stop the method: the dates, texts and items are still copied and
    ''' Recalculate_DOC still runs, so m_Nalog is filled either way.
    ''' </summary>
    Public Function SetData() As Boolean
        Dim bSucces As Boolean = True
        Try
            ' The creator is only assigned in mode 3, so existing orders keep their stored
            ' USR_ID_CREATED.
            If m_mode = 3 Then
                If varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE Then
                    Try
                        ' When the setting is on, the user must type a code in a modal prompt
                        ' instead of the logged-in user being taken. Cancelling the prompt makes
                        ' the result False.
                        Dim frm As New DRATATO.frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
                        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                            Dim get_obj As New DRATATO.frm_BASE_DB_Get
                            ' The lookup runs as a modal frm_BASE_DB_Get. Its outcome is read from
                            ' isOK, ResObj and m_bw_ErrMess after ShowDialog returns.
                            get_obj.SetAction(123, frm.CHOSED_VALUE.Trim)
                            get_obj.ShowDialog()

                            If get_obj.isOK Then
                                Dim u As DRATATO.BASE_User = get_obj.ResObj

                                ' Both checks must pass before the found user becomes the creator.
                                ' A valid code for an inactive user is refused with its own
                                ' message.
                                If u.CanUserLogin Then
                                    If u.USR_IS_ACTIVE Then
                                        m_Nalog.USR_ID_CREATED = u.ID
                                    Else

                                        MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        bSucces = False
                                    End If
                                Else
                                    MessageBox.Show("Neispravna šifra!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    bSucces = False
                                End If

                            Else
                                MessageBox.Show(get_obj.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                bSucces = False
                            End If
                            get_obj.Dispose()
                        Else
                            bSucces = False
                        End If
                        frm.Dispose()
                    Catch ex As Exception
                        ' Any exception during the prompt or lookup only marks the result False.
                        ' Nothing is shown to the user.
                        bSucces = False
                    End Try
                Else
                    m_Nalog.USR_ID_CREATED = G_Korisnik_Logged.ID
                End If
            End If

            m_Nalog.DATE_PRIJEM = dtDatePrijem.Value
            ' The optional dates go through Check_DBNULL. ValidateFields treats a Nothing result
            ' from it as an empty date.
            m_Nalog.DATE_FINISHED = Check_DBNULL(dtDateFinished.Value)
            m_Nalog.DATE_OBAVIJESTI = Check_DBNULL(dtDateObavjesti.Value)
            m_Nalog.DATE_PICK_UP = Check_DBNULL(dtDatePickUP.Value)
            m_Nalog.DATE_ROK_ISPORUKE = Check_DBNULL(dtDateRokIsporuke.Value)

            m_Nalog.OPIS_KVARA = txtOpisKvara.Text
            m_Nalog.NAPOMENA = txtNapomena.Text
            m_Nalog.NAPOMENA_INTERNA = txtNapomena_INTERNA.Text
            m_Nalog.PROIZVOD_MODEL = txtVoziloModel.Text
            m_Nalog.PROIZVOD_OPREMA = txtPredmetServisa.Text
            m_Nalog.PROIZVOD_SERIJSKI_BROJ = txtVoziloSasija.Text
            m_Nalog.KM = neKM.Value

            ' The whole table is handed over, including rows flagged DELETED that the grid's view
            ' hides.
            m_Nalog.dtImput = m_dtDataSource
            Recalculate_DOC()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            bSucces = False
        End Try

        ' An exception while copying fields is shown and the result is False, so the
        ' half-copied order is not saved.
        Return bSucces
    End Function

    ''' <summary>
    ''' Checks run in a fixed order and the first failure wins. Its message is shown, focus moves to
    ''' the matching control, and False is returned. For example, an order with no type and no
    ''' status reports only the missing type.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim bSucces = True
            Dim bSetFocus = True
            Dim sMess As String = ""

            ''''''''''''''''''''''''''''''''''''''
            If m_Nalog.VOZILO_ID = 0 And txtPredmetServisa.Text.Trim = "" Then
                ' When no vehicle is linked, the free-text subject is required. This matches
                ' SetMode, which shows txtPredmetServisa only while VOZILO_ID is 0.
                sMess = "Unesite predmet naloga!"
                btnListVozila.Focus()
                bSetFocus = False
                bSucces = False
            ElseIf m_Nalog.COMPANY_ID = 0 And m_Nalog.CONTACT_ID.Equals(Guid.Empty) Then
                sMess = "Odaberite kontakt osobu ili firmu!"
                btnListContacts.Focus()
                bSucces = False
            ElseIf txtOpisKvara.Text.Trim = "" And Not G_Postavke_LOCAL.SER_ALLOW_SAVE_WITHOUT_DESCRIPTION Then
                sMess = "Unesite opis kvara!"
                txtOpisKvara.Focus()
                bSucces = False
            ElseIf m_Nalog.VRSTA_ID = 0 Then
                sMess = "Odaberite vrstu naloga!"
                btnListNalogType.Focus()
                bSucces = False
            ElseIf m_Nalog.STATUS_ID = 0 Then
                sMess = "Odaberite status naloga!"
                btnListNalogStatus.Focus()
                bSucces = False
            ElseIf m_Nalog.USR_ID_ODRADIO = 0 And Not G_Postavke_DB.SER_ASSIGN_USER_BEFORE_BILL Then
                sMess = "Odaberite odgovornog korisnika!"
                btnListUsers.Focus()
                bSucces = False

            ElseIf Check_DBNULL(dtDatePrijem.Value) Is Nothing Then
                sMess = "Unesite datum prijema!"
                dtDatePrijem.Focus()
                bSucces = False
            ElseIf (Check_DBNULL(dtDateRokIsporuke.Value) Is Nothing) And G_Postavke_DB.SER_DATE_ZAVRSETKA_MANDATORY Then
                sMess = "Unesite datum roka isporuke!"
                dtDateRokIsporuke.Focus()
                bSucces = False
            ElseIf (Check_DBNULL(dtDateObavjesti.Value) IsNot Nothing) AndAlso (DateToMinHour(dtDateObavjesti.Value) < DateToMinHour(dtDatePrijem.Value)) Then
                sMess = "Datum obavijesti ne može biti manji od datuma prijema!"
                dtDateObavjesti.Focus()
                bSucces = False
            ElseIf Check_DBNULL(dtDateFinished.Value) IsNot Nothing AndAlso (DateToMinHour(dtDateFinished.Value) < DateToMinHour(dtDatePrijem.Value)) Then
                sMess = "Datum isporuke ne može biti manji od datuma prijema!"
                dtDateFinished.Focus()
                bSucces = False
            ElseIf G_Postavke_DB.SER_CHECK_ROBA_IN_NALOG_FACTURED_FINAL_STATUS AndAlso (Not CAN_CLOSE_NALOG(True, False)) Then
                sMess = "Kod prebacivanja naloga u krajnji status sav fakturirani materijal mora biti razdužen sa skladišta!"
                btnListNalogStatus.Focus()
                bSucces = False
            ElseIf G_Postavke_DB.SER_CHECK_ROBA_ON_FINAL_STATUS AndAlso (Not CAN_CLOSE_NALOG(False, True)) Then
                sMess = "Kod prebacivanja naloga u krajnji status sav materijal mora biti razdužen sa skladišta!"
                btnListNalogStatus.Focus()
                bSucces = False
            ElseIf txtOpisKvara.Text.IndexOf("XXXX") <> -1 Then
                sMess = "Potrebno je 'XXXX' zamjeniti sa stvarnim unosom!"
                txtOpisKvara.Focus()
                bSetFocus = False
                bSucces = False
                ''''''''''''''''''''''''''''''''''''''
            Else
                ' Item rows are checked only after every header check has passed. Rows flagged
                ' DELETED and the grid's add-row are skipped, and the loop stops at the first
                ' offending description. For example, a 1200-character OPIS gives the message
                ' ending "1200 / 1000".
                For n = 0 To grdStavke.Rows.Count - 1
                    If (Not GetValue(grdStavke.Rows(n), "DELETED")) And Not grdStavke.Rows(n).IsAddRow Then
                        ' The limit is strictly greater than 1000, so exactly 1000 characters is
                        ' accepted.
                        If grdStavke.Rows(n).Cells("OPIS").Value.ToString.Length > 1000 Then '!!!!!!!!!!!!!!!!!!!! BROJ KARAKTERA
                            sMess = "Opis stavke prešao maksimalni broj karaktera!"
                            sMess &= vbNewLine & grdStavke.Rows(n).Cells("OPIS").Value.ToString.Length.ToString & " / " & 1000
                            grdStavke.Rows(n).Cells("OPIS").Selected = True
                            bSucces = False
                            Exit For
                        ElseIf grdStavke.Rows(n).Cells("OPIS").Value.ToString.Trim.Length = 0 Then
                            sMess = "Obavezan upis polja polja 'Opis'!"
                            grdStavke.Rows(n).Cells("OPIS").Selected = True
                            bSucces = False
                            Exit For
                        End If
                    End If
                Next
            End If


            ' When bSetFocus is True, an Enter keystroke is queued after the message closes. The
            ' subject and XXXX cases turn this off.
            If Not bSucces And sMess <> "" Then
                MessageBox.Show(sMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If bSetFocus Then SendKeys.Send("{ENTER}")
            End If
            Return bSucces
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns True unless the status is final and a returned row has a deviation or the check
    ''' fails. For released
    ''' material any non-zero ODSTUPANJE blocks; for invoiced material only a positive one.
    ''' bCheckRobaRelised takes precedence when both flags are True.
    ''' </summary>
    Private Function CAN_CLOSE_NALOG(ByVal bCheckRobaFactured As Boolean, ByVal bCheckRobaRelised As Boolean) As Boolean
        ' A status that is not final returns True without any lookup. Only a final status queries
        ' the stock movements of m_Nalog.ID.
        Dim bCanClose As Boolean = True
        Try
            Dim stat As New SER_Status(m_Nalog.STATUS_ID)
            If stat.IS_FINAL Then
                If bCheckRobaRelised Then
                    Dim get_obj As New frm_BASE_DB_Get
                    Dim fil As New DRATATO.BASE_FILTER
                    fil.SERVISNI_NALOG_ID = m_Nalog.ID
                    ' Each branch runs a modal lookup for this order's ID. Its rows are scanned
                    ' for an ODSTUPANJE column.
                    get_obj.SetAction(1009, fil)
                    get_obj.ShowDialog()

                    If get_obj.isOK Then
                        Dim dt As DataTable = get_obj.ResObj
                        For n = 0 To dt.Rows.Count - 1
                            ' The first row with a non-zero deviation returns False at once,
                            ' disposing the lookup first. For example, deviations of 0 and -1
                            ' block here, but would not block in the invoiced branch.
                            If GetValue(dt.Rows(n), "ODSTUPANJE") <> 0 Then
                                bCanClose = False
                                get_obj.Dispose()
                                Return bCanClose
                            End If
                        Next
                    Else
                        ' A failed lookup shows the error and returns False, so the order does
                        ' not close unchecked.
                        MessageBox.Show(get_obj.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        bCanClose = False

                    End If
                    get_obj.Dispose()
                ElseIf bCheckRobaFactured Then
                    Dim get_obj As New frm_BASE_DB_Get
                    Dim fil As New DRATATO.BASE_FILTER
                    fil.SERVISNI_NALOG_ID = m_Nalog.ID
                    get_obj.SetAction(609, fil)
                    get_obj.ShowDialog()

                    If get_obj.isOK Then
                        Dim dt As DataTable = get_obj.ResObj
                        For n = 0 To dt.Rows.Count - 1
                            ' Only a positive deviation blocks here. A negative or zero ODSTUPANJE
                            ' lets the order close.
                            If GetValue(dt.Rows(n), "ODSTUPANJE") > 0 Then
                                bCanClose = False
                                get_obj.Dispose()
                                Return bCanClose
                            End If
                        Next
                    Else
                        MessageBox.Show(get_obj.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        bCanClose = False

                    End If
                    get_obj.Dispose()
                End If
            End If
        Catch ex As Exception
            ' An exception is shown and False is returned.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            bCanClose = False
        End Try

        Return bCanClose
    End Function

    ''' <summary>
    ''' Resets the fault text and the display labels for the linked records. The IDs in m_Nalog are
    ''' not touched, so SetMode creates a new SER_Nalog separately.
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
    ''' Writes local defaults into both the labels and m_Nalog, so m_Nalog must already exist. A
    ''' default technician ID takes precedence over the option to assign the logged-in user.
    ''' </summary>
    Public Sub SetPredefiniranePostavke()
        Try
            If G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER_ID <> 0 Then
                lblUserAssigned.Text = G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER
                m_Nalog.USR_ID_ODRADIO = G_Postavke_LOCAL.SER_DEFAULT_NALOG_SERVISER_ID
            ElseIf G_Postavke_LOCAL.SER_SET_LOGED_USER_AS_ASSIGNED Then
                lblUserAssigned.Text = G_Korisnik_Logged.NAZIV
                m_Nalog.USR_ID_ODRADIO = G_Korisnik_Logged.ID
            End If

            If G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS_ID <> 0 Then
                lblNalogStatus.Text = G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS
                m_Nalog.STATUS_ID = G_Postavke_LOCAL.SER_DEFAULT_NALOG_STATUS_ID
            End If

            If G_Postavke_LOCAL.SER_DEFAULT_NALOG_VRSTA_ID <> 0 Then
                lblNalogType.Text = G_Postavke_LOCAL.SER_DEFAULT_NALOG_VRSTA
                m_Nalog.VRSTA_ID = G_Postavke_LOCAL.SER_DEFAULT_NALOG_VRSTA_ID
            End If

            ' A non-zero offset sets the delivery deadline relative to the current time. For
            ' example, an offset of 7 gives now plus 7 days, and a negative offset gives a past
            ' date.
            If G_Postavke_LOCAL.SER_OFFSET_DATE_PLAN_END <> 0 Then
                dtDateRokIsporuke.Value = Now.AddDays(G_Postavke_LOCAL.SER_OFFSET_DATE_PLAN_END)
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Sets all five date editors to DBNull, leaving them empty. Any exception is ignored.
    ''' </summary>
    Public Sub ClearData()
        Try
            'poništavam datumske podatke
            dtDateObavjesti.Value = DBNull.Value
            dtDateFinished.Value = DBNull.Value
            dtDatePickUP.Value = DBNull.Value
            dtDatePrijem.Value = DBNull.Value
            dtDateRokIsporuke.Value = DBNull.Value
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' m_mode is stored before anything else, so SetData later sees the mode even if the setup
    ''' below fails.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        m_mode = mode
        Try
            ' The item table is only created when the grid has no columns yet. Later calls reuse
            ' the existing table and its rows.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_dtDataSource = CreateAccount_DataSource()
            End If
            Dim dvSource As New DataView(m_dtDataSource)
            ' The grid shows a filtered view, so rows flagged DELETED disappear from the screen
            ' but stay in m_dtDataSource.
            dvSource.RowFilter = "DELETED=FALSE"
            grdStavke.DataSource = dvSource


            ' Mode 3 starts a new order. The dates are cleared before dtDatePrijem is set to now,
            ' and m_Nalog is replaced before SetPredefiniranePostavke writes its defaults into it.
            If mode = 3 Then
                ClearData()
                LoadProductsValueList()
                ClearControls()
                dtDatePrijem.Value = Now
                m_Nalog = New SER_Nalog
                m_Nalog.TIP_ID = 2
                SetPredefiniranePostavke()

                ' The logged-in user is the creator by default. SetData may replace it when
                ' authentication on bill close is required.
                m_Nalog.USR_ID_CREATED = G_Korisnik_Logged.ID

                ' When the table is missing it is created and bound directly, without the DELETED
                ' filter.
                If Not m_dtDataSource Is Nothing Then
                Else
                    m_dtDataSource = CreateAccount_DataSource()
                    grdStavke.DataSource = m_dtDataSource
                End If

                lblTitle.Text = "Unos servisnog naloga"

                'brišem Stavke naloga
                m_dtDataSource.Rows.Clear()
                Me.SetGUI_EditMode()
            ElseIf mode = 1 Then
                LoadProductsValueList()
                ' Deactivating the active cell before switching to edit mode ends any cell edit in
                ' progress.
                grdStavke.PerformAction(UltraGridAction.DeactivateCell)
                Me.SetGUI_EditMode()
            ElseIf mode = 2 Then
                Me.SetGUI_ReadOnlyMode()

            End If

            ' This runs for every mode. A linked vehicle shows the read-only label and hides the
            ' free-text subject field.
            If m_Nalog.VOZILO_ID > 0 Then
                txtPredmetServisa.Visible = False
                lblPredmetServisa.Visible = True
            Else
                txtPredmetServisa.Visible = True
                lblPredmetServisa.Visible = False
            End If

            SetDataGridAppearence()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Collapses the second panel, leaves only Edit and Close visible, and hides every list button.
    ''' The date, numeric and text editors are passed to the SET_GUI_ helpers with False flags.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        SplitContainer2.Panel2Collapsed = True
        Me.ActiveControl = btnClose
        CancelToolStripMenuItem.Enabled = False


        ' The split container is resized to fill panMain minus pan4 and a 5-pixel gap.
        SplitContainer1.Size = New Size(panMain.Width - pan4.Width - 5, panMain.Height)

        pan4.Visible = True

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True


        btnListVozila.Visible = False
        btnListRadnje.Visible = False
        btnListOptema.Visible = False
        ' The labels are given the widths of the editors beside them, so the read-only layout
        ' lines up with the edit layout.
        lblOprema.Width = txtVoziloModel.Width
        lblCompany.Width = txtVoziloModel.Width
        lblContact.Width = txtVoziloModel.Width

        lblNalogStatus.Width = dtDateObavjesti.Width
        lblNalogType.Width = dtDateObavjesti.Width
        lblUserAssigned.Width = dtDateObavjesti.Width

        lblPredmetServisa.Width = txtVoziloModel.Width

        txtPredmetServisa.Width = dtDatePrijem.Width

        SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateFinished, False)
        SET_GUI_FORM_CALENDAR_COMBO(Me.dtDatePrijem, False)
        SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateObavjesti, False)
        SET_GUI_FORM_CALENDAR_COMBO(Me.dtDatePickUP, False)
        SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateRokIsporuke, False)

        SET_GUI_NUMERIC_EDITOR(Me.neKM, False, False, 2)

        SET_GUI_TEXTBOX(Me.txtVoziloModel, False, False, False)
        SET_GUI_TEXTBOX(Me.txtVoziloSasija, False, False, False)
        SET_GUI_TEXTBOX(Me.txtOpisKvara, False, False, False)
        SET_GUI_TEXTBOX(Me.txtNapomena, False, False, False)
        SET_GUI_TEXTBOX(Me.txtNapomena_INTERNA, False, False, False)
        SET_GUI_TEXTBOX(Me.txtPredmetServisa, False, False, False)

        btnListComp.Visible = False
        btnListContacts.Visible = False
        btnListUsers.Visible = False
        btnListNalogType.Visible = False
        btnListNalogStatus.Visible = False

    End Sub


#End Region

End Class
