' Shows one service-order operation (SER_Operacija) and switches the form between read-only
' details (mode 2), editing (mode 1) and new entry (mode 3). LoadData copies the operation's
' fields into editors and labels and rebuilds the item table behind grdStavke. SetMode records the
' mode in m_mode, makes sure that table exists, binds a filtered view of it and toggles the
' controls through SetGUIMode_ReadOnly or SetGUIMode_Edit. Saving validates first, then either
' inserts and reloads the new operation or updates it and closes with OK. The picker buttons open
' list dialogs and write the chosen ID and name back into m_OPERACIJA and the matching label.
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Functions
Imports Microsoft.Reporting.WinForms

Partial Public Class frm_SER_OPERACIJA
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Any exception outside the per-item loop is shown in an info box, and the form is left only
    ''' partly filled.
    ''' </summary>
    Public Sub LoadData(oImput As SER_Operacija)
        Try

            m_OPERACIJA = oImput
            ' SetMode(2) runs before any control is filled. On first use it creates m_dtDataSource
            ' and binds the DELETED=FALSE view, so the Clear and Rows.Add below work on the table
            ' the grid displays. It also puts the form into read-only mode.
            SetMode(2)

            Me.Text = "Operacija: " & m_OPERACIJA.LABEL & "    ID: " & m_OPERACIJA.ID.ToString

            nePlanedHours_Stroj.Value = m_OPERACIJA.HOURS_STROJ
            nePlanedHours_Radnici.Value = m_OPERACIJA.HOURS_RADNIK
            neSatVPC_Stroj.Value = m_OPERACIJA.SAT_VPC_STROJ
            neSatVPC_Radnik.Value = m_OPERACIJA.SAT_VPC_RADNIK
            neSAT_NC_RADNIK.Value = m_OPERACIJA.SAT_NC_RADNIK
            neCount.Value = m_OPERACIJA.COUNT

            neSatNABAVA_Stroj.Value = m_OPERACIJA.SAT_NABAVA_STROJ

            dtDateFinished.Value = m_OPERACIJA.DATE_FINISHED
            dtDatePlanedEnd.Value = m_OPERACIJA.DATE_PLAN_FINISHED
            dtDatePlanedStart.Value = m_OPERACIJA.DATE_PLAN_START

            nePlanedUsers.Value = m_OPERACIJA.USERS_COUNT
            txtOpis.Text = m_OPERACIJA.OPIS

            ' HITNO feeds both the checkbox, which is visible in edit mode, and the DA/NE label,
            ' which is visible in read-only mode.
            cbHITNO.Checked = m_OPERACIJA.HITNO
            If (m_OPERACIJA.HITNO) Then
                lblHitno.Text = "DA"

            Else
                lblHitno.Text = "NE"


            End If


            lblNalog.Text = m_OPERACIJA.SN_LABEL

            lblParentOperacija.Text = m_OPERACIJA.PARENT_OPERACIJA
            lblStatus.Text = m_OPERACIJA.STATUS
            lblTehnology.Text = m_OPERACIJA.TEHNOLOGIJA
            lblUserAssigned.Text = m_OPERACIJA.USER_ASSIGNED
            lblPlanedStroj.Text = m_OPERACIJA.STROJ

            ' The picture is replaced only when image bytes exist; otherwise whatever image the
            ' box already held stays.
            If (Not m_OPERACIJA.SNO_IMAGE_BYTE_ARR Is Nothing) Then
                pbOperacijaDrow.Image = BytesToImage(m_OPERACIJA.SNO_IMAGE_BYTE_ARR)

            End If

            ' Clearing first keeps a reload from duplicating rows, for example the reload that
            ' btnSave_Click does after an insert.
            m_dtDataSource.Clear()

            Dim dr As DataRow

            ' When dtArticals is Nothing, this whole block is skipped, including CheckFiles, the
            ' grid refresh and the disabling of btnDokumentiArtikal.
            If (Not m_OPERACIJA.dtArticals Is Nothing) Then

                For i As Integer = 0 To m_OPERACIJA.dtArticals.Rows.Count - 1

                    ' Each source row has its own Try, so one bad row shows a message and the loop
                    ' goes on. The row already added by Rows.Add stays, filled only up to the
                    ' column that failed.
                    Try

                        dr = m_dtDataSource.Rows.Add()


                        ' These columns are read with Item directly. A column name missing from
                        ' dtArticals raises an exception that lands in the row's Catch.
                        dr("ID") = m_OPERACIJA.dtArticals.Rows(i).Item("SNOA_ID")
                        dr("NAZIV") = m_OPERACIJA.dtArticals.Rows(i).Item("ART_NAZIV")
                        dr("OPIS") = m_OPERACIJA.dtArticals.Rows(i).Item("SNOA_ART_OPIS")
                        dr("ARTIKAL_ID") = m_OPERACIJA.dtArticals.Rows(i).Item("SNOA_ART_ID")
                        dr("CODE") = m_OPERACIJA.dtArticals.Rows(i).Item("ART_SIFRA")
                        dr("QUANTITY") = m_OPERACIJA.dtArticals.Rows(i).Item("SNOA_COUNT")
                        dr("JED_MJERE") = m_OPERACIJA.dtArticals.Rows(i).Item("SNOA_JM")
                        dr("NC") = GetValue(m_OPERACIJA.dtArticals.Rows(i), "SNOA_NC")

                        dr("PRICE") = GetValue(m_OPERACIJA.dtArticals.Rows(i), "SNOA_VPC")
                        ' PRICE_RABAT gets the same SNOA_VPC as PRICE, so no discount is applied
                        ' when loading.
                        dr("PRICE_RABAT") = GetValue(m_OPERACIJA.dtArticals.Rows(i), "SNOA_VPC")

                        ' The total is the price times SNOA_COUNT, rounded to 2 decimals; for
                        ' example, 4.5 × 3 = 13.5 is stored as 13.50.
                        dr("TOTAL_VPC") = RoundDecimal(dr("PRICE_RABAT") * GetValue(m_OPERACIJA.dtArticals.Rows(i), "SNOA_COUNT"), 2)


                        dr("PDV") = GetValue(m_OPERACIJA.dtArticals.Rows(i), "TAX_VALUE")
                        dr("PDV_ID") = GetValue(m_OPERACIJA.dtArticals.Rows(i), "SNOA_TAX_ID")
                        dr("DESCRIPTION_ADDITIONAL") = GetValue(m_OPERACIJA.dtArticals.Rows(i), "SNOA_ART_OPIS2")
                        dr("ART_MANUFACTURER_CODE") = GetValue(m_OPERACIJA.dtArticals.Rows(i), "ART_MANUFACTURER_CODE")
                        dr("ART_SIFRA_DOBAVLJACA") = GetValue(m_OPERACIJA.dtArticals.Rows(i), "ART_SIFRA_DOBAVLJACA")

                        ' With DELETED set to False the row passes the DELETED=FALSE view filter
                        ' set in SetMode. DELETE holds the text shown in the grid's delete column.
                        dr("DELETED") = False
                        dr("DELETE") = "BRIŠI"
                        dr("IS_USLUGA") = m_OPERACIJA.dtArticals.Rows(i).Item("ART_IS_USLUGA")

                    Catch ex As Exception

                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                Next

                CheckFiles()

                grdStavke.UpdateData()
                grdStavke.Rows.ExpandAll(True)
                ' With no norm article linked, the article documents button is disabled; nothing
                ' in this code enables it again.
                If (m_OPERACIJA.SN_NORM_ARTIKAL_ID = 0) Then
                    btnDokumentiArtikal.Enabled = False
                End If

                ' Timing trace to the console in minutes:seconds.fraction form.
                Console.WriteLine(Now.ToString("mm:ss.ffff") & " LOAD DATA 2 ")

            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

    End Sub
    ''' <summary>
    ''' Locks the form for viewing: hides the picker buttons, collapses SplitContainer2.Panel2,
    ''' disables the Cancel menu item and makes the editors non-editable. The argument pattern for
    ''' each editor matches SetGUIMode_Edit, so the two methods must be changed together.
    ''' </summary>
    Public Sub SetGUIMode_ReadOnly()

        Me.ActiveControl = btnClose

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True
        SplitContainer2.Panel2Collapsed = True
        CancelToolStripMenuItem.Enabled = False

        ' A single flag drives every toggle below. neSatNABAVA_Stroj and the two total editors get
        ' a literal False, so they stay locked in both modes.
        Dim bEnagled As Boolean = False

        btnListStatus.Visible = bEnagled
        btnListUsers.Visible = bEnagled
        btnListTehnologies.Visible = bEnagled
        btnListOperacije.Visible = bEnagled
        btnListStrojevi.Visible = bEnagled
        btnListRadnje.Visible = bEnagled

        SET_GUI_NUMERIC_EDITOR(nePlanedHours_Stroj, bEnagled, True, 3)
        SET_GUI_NUMERIC_EDITOR(nePlanedHours_Radnici, bEnagled, True, 3)
        SET_GUI_NUMERIC_EDITOR(neSatVPC_Radnik, bEnagled, True, 2)
        SET_GUI_NUMERIC_EDITOR(neSAT_NC_RADNIK, bEnagled, True, 2)
        SET_GUI_NUMERIC_EDITOR(nePlanedUsers, bEnagled, False, 2)
        SET_GUI_NUMERIC_EDITOR(neSatVPC_Stroj, bEnagled, True, 2)
        SET_GUI_NUMERIC_EDITOR(neSatNABAVA_Stroj, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(neCount, bEnagled, True, 2)


        SET_GUI_NUMERIC_EDITOR(nePlanedVPC_TOTAL, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(nePlanedNC_TOTAL, False, True, 2)
        SET_GUI_TEXTBOX(txtOpis, bEnagled, False, False)

        SET_GUI_FORM_CALENDAR_COMBO(dtDateFinished, bEnagled)
        SET_GUI_FORM_CALENDAR_COMBO(dtDatePlanedEnd, bEnagled)
        SET_GUI_FORM_CALENDAR_COMBO(dtDatePlanedStart, bEnagled)

        ' The label replaces the HITNO checkbox while the form is read-only.
        lblHitno.Visible = Not bEnagled
        cbHITNO.Visible = bEnagled

        Me.ActiveControl = btnClose

    End Sub

    ''' <summary>
    ''' Mirror of SetGUIMode_ReadOnly with the flag set to True. btnClose is hidden, so btnCancel
    ''' becomes the way out while editing.
    ''' </summary>
    Public Sub SetGUIMode_Edit()

        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False
        SplitContainer2.Panel2Collapsed = False
        CancelToolStripMenuItem.Enabled = True
        Dim bEnagled As Boolean = True

        btnListStatus.Visible = bEnagled
        btnListUsers.Visible = bEnagled
        btnListTehnologies.Visible = bEnagled
        btnListOperacije.Visible = bEnagled
        btnListStrojevi.Visible = bEnagled
        btnListRadnje.Visible = bEnagled

        SET_GUI_NUMERIC_EDITOR(nePlanedHours_Radnici, bEnagled, True, 3)
        SET_GUI_NUMERIC_EDITOR(neSatVPC_Radnik, bEnagled, True, 2)
        SET_GUI_NUMERIC_EDITOR(neSAT_NC_RADNIK, bEnagled, True, 2)
        SET_GUI_NUMERIC_EDITOR(nePlanedHours_Stroj, bEnagled, True, 3)
        SET_GUI_NUMERIC_EDITOR(nePlanedUsers, bEnagled, False, 2)
        SET_GUI_NUMERIC_EDITOR(neSatVPC_Stroj, bEnagled, True, 2)
        SET_GUI_NUMERIC_EDITOR(neSatNABAVA_Stroj, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(nePlanedVPC_TOTAL, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(nePlanedNC_TOTAL, False, True, 2)
        SET_GUI_NUMERIC_EDITOR(neCount, bEnagled, True, 2)

        SET_GUI_TEXTBOX(txtOpis, bEnagled, False, False)

        SET_GUI_FORM_CALENDAR_COMBO(dtDateFinished, bEnagled)
        SET_GUI_FORM_CALENDAR_COMBO(dtDatePlanedEnd, bEnagled)
        SET_GUI_FORM_CALENDAR_COMBO(dtDatePlanedStart, bEnagled)

        lblHitno.Visible = Not bEnagled
        cbHITNO.Visible = bEnagled



    End Sub

    Public Sub SetMode(mode As Integer)

        ' m_mode is stored before anything can throw, so btnEdit, btnSave and the Enter handler
        ' see the requested mode even if the rest fails.
        m_mode = mode
        Try
            ' The table is created only while the grid's first band has no columns, that is,
            ' before the first binding. Later calls reuse the same table and only bind a fresh
            ' DataView.
            If (Me.grdStavke.DisplayLayout.Bands(0).Columns.Count = 0) Then
                m_dtDataSource = Create_NORMATIV_OPERACIJE_ARTICALS_DataSource()

            End If
            Dim dw As New DataView(m_dtDataSource)
            ' The view hides rows flagged as deleted. Removing an item therefore means setting
            ' DELETED rather than dropping the row.
            dw.RowFilter = "DELETED=FALSE"
            grdStavke.DataSource = dw

            If (mode = 3) Then

                ClearData()
                SplitContainer1.Panel2Collapsed = False

                ' A new SER_Operacija tied to M_NALOG is created only for a service order.
                ' Otherwise the lines below that set TEH_ID and STROJ_ID write into whatever
                ' m_OPERACIJA already holds.
                If (IS_SERVISNI_NALOG()) Then
                    m_OPERACIJA = New SER_Operacija()
                    m_OPERACIJA.SN_ID = M_NALOG.ID
                    m_OPERACIJA.SN_LABEL = M_NALOG.BROJNALOGA
                    ' The creating user comes from the authenticated user when the fiscal config
                    ' flag is on, and otherwise from the order's user.
                    If (varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE = True) Then
                        m_OPERACIJA.USER_ID_CREATED = G_Korisnik_Autentificated.ID
                        m_OPERACIJA.USER_CREATED = G_Korisnik_Autentificated.NAZIV
                    Else
                        m_OPERACIJA.USER_ID_CREATED = M_NALOG.USR_ID_ODRADIO
                        m_OPERACIJA.USER_CREATED = M_NALOG.USER_ODRADIO
                    End If
                    lblNalog.Text = m_OPERACIJA.SN_LABEL


                    m_OPERACIJA.STATUS = G_Postavke_LOCAL.SER_DEFAULT_OPERACIJA_STATUS

                    m_OPERACIJA.SNS_ID = G_Postavke_LOCAL.SER_DEFAULT_OPERACIJA_STATUS_ID
                    lblStatus.Text = G_Postavke_LOCAL.SER_DEFAULT_OPERACIJA_STATUS
                    If (m_dtDataSource Is Nothing) Then
                        m_dtDataSource = CreateAccount_DataSource()
                        grdStavke.DataSource = m_dtDataSource

                    End If

                End If
                'G_TEHNOLOGIJE
                If (G_TEHNOLOGIJE Is Nothing) Then
                    ' If the global technologies table is not loaded yet, a modal loader runs with
                    ' action 108. On failure its error is shown and G_TEHNOLOGIJE may still be
                    ' Nothing, which the next check allows for.
                    Dim oCustomsGet As New frm_BASE_DB_Get
                    oCustomsGet.SetAction(108, Nothing)
                    oCustomsGet.ShowDialog()
                    If oCustomsGet.isOK Then
                    Else
                        MessageBox.Show(oCustomsGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    oCustomsGet.Dispose()

                End If

                ' The form is pre-filled only when exactly one technology exists. With zero or
                ' several, the user picks one; btnListTehnologies gets focus at the end of this
                ' branch.
                If (G_TEHNOLOGIJE IsNot Nothing AndAlso G_TEHNOLOGIJE.Rows.Count = 1) Then

                    lblTehnology.Text = GetValue(G_TEHNOLOGIJE.Rows(0), "TEH_NAZIV")
                    m_OPERACIJA.TEH_ID = GetValue(G_TEHNOLOGIJE.Rows(0), "TEH_ID")
                    neSatVPC_Radnik.Value = GetValue(G_TEHNOLOGIJE.Rows(0), "TEH_PRICE_USER_SAT_VPC")
                    neSAT_NC_RADNIK.Value = GetValue(G_TEHNOLOGIJE.Rows(0), "TEH_PRICE_USER_SAT_NC")
                    ' Any machine count above zero sets M_HAVE_STROJ. Only a count of exactly 1
                    ' also loads that machine and fills its prices and STROJ_ID; with 2 machines
                    ' the flag is set but the machine fields stay empty.
                    Dim stroj_count As Integer = GetValue(G_TEHNOLOGIJE.Rows(0), "STROJ_COUNT")

                    If (stroj_count > 0) Then
                        M_HAVE_STROJ = True
                        If (stroj_count = 1) Then
                            Dim nStroj_id As Integer = GetValue(G_TEHNOLOGIJE.Rows(0), "TS_STROJ_ID")
                            Dim iStroj As New SER_STROJEVIOPREMA(nStroj_id)
                            lblPlanedStroj.Text = iStroj.SO_NAZIV
                            neSatNABAVA_Stroj.Value = iStroj.SO_PRICE_SAT_NABAVA
                            neSatVPC_Stroj.Value = iStroj.SO_PRICE_SAT_VPC
                            m_OPERACIJA.STROJ_ID = iStroj.SO_ID

                        End If

                    Else
                        M_HAVE_STROJ = False
                    End If


                End If
                SetGUIMode_Edit()
                ' Journals, operation documents and the work-sheet button are hidden because the
                ' new operation is not saved yet.
                btnJournals.Visible = False
                btnDokumentiOperacija.Visible = False
                btnRadniList.Visible = False
                Me.Text = "Unos stavke"
                Me.ActiveControl = btnListTehnologies

            ElseIf (mode = 2) Then

                ' Mode 2 shows the journal, document and work-sheet buttons that mode 3 hides.
                SetGUIMode_ReadOnly()

                Me.Text = "Detalji stavke"
                Me.ActiveControl = btnClose
                btnJournals.Visible = True
                btnDokumentiOperacija.Visible = True
                btnRadniList.Visible = True

            ElseIf (mode = 1) Then

                ' In edit mode journals and documents stay available, but the work-sheet button is
                ' hidden.
                SetGUIMode_Edit()

                Me.Text = "Izmjena stavke"
                btnJournals.Visible = True
                btnDokumentiOperacija.Visible = True
                btnRadniList.Visible = False
            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Public Sub ClearData()
    End Sub

    ''' <summary>
    ''' The technology is checked before the status, so only the first missing value is reported,
    ''' and focus moves to its picker. A failure in the check itself is shown and returns False.
    ''' </summary>
    Public Function ValidateFields() As Boolean

        Try
            Dim bRet As Boolean = True
            Dim s As String = ""

            If (m_OPERACIJA.TEH_ID = 0) Then
                s = "Unesite tehnologiju!"
                btnListTehnologies.Focus()
                bRet = False
            ElseIf (m_OPERACIJA.SNS_ID = 0) Then

                s = "Unesite status!"
                btnListStatus.Focus()
                bRet = False
            End If

            If (bRet = False And s <> "") Then
                MessageBox.Show(s, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                SendKeys.Send("{ENTER}")

            End If

            Return bRet

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Edit only acts from read-only mode (2); it switches to mode 1 through SetMode, which swaps
    ''' the controls.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If (m_mode = 2) Then
            m_mode = 1
            SetMode(m_mode)

        Else


        End If

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        Try

            If (ValidateFields()) Then

                SetData()
                ' A new operation is inserted and refreshed, then reloaded through LoadData. This
                ' turns the form read-only with the new ID in the title and keeps it open. An
                ' existing operation is updated and the modal form closes with OK.
                If (m_mode = 3) Then

                    m_OPERACIJA.Insert()
                    m_OPERACIJA.Refresh()
                    LoadData(m_OPERACIJA)

                Else

                    m_OPERACIJA.Update()
                    FormClose_OK = True
                    Me.DialogResult = DialogResult.OK


                End If
                ' ISChanged is set after a successful insert or update, but not when validation
                ' fails.
                ISChanged = True
            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try


    End Sub

    ''' <summary>
    ''' Cancel only closes with DialogResult.Cancel. Values the pickers already wrote into
    ''' m_OPERACIJA are not reverted here.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try

            btnClose_Click(Nothing, Nothing)
        Catch ex As Exception

            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Setting DialogResult closes a form shown with ShowDialog and hands the result back to
        ' the caller.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to btnListUsers. It opens the item list filtered by
    ''' the current TEH_ID and stores the chosen user's name and ID; only a positive ID is accepted.
    ''' </summary>
    Private Sub btnListaArtikala_Click(sender As Object, e As EventArgs) Handles btnListUsers.Click

        Try

            Dim oItemList As New frm_ITEM_LIST(True, 14, False, 550, 0, m_OPERACIJA.TEH_ID, False, False, Nothing, Nothing, "", False, "", False, False)

            If (oItemList.ShowDialog() = DialogResult.OK) Then

                If (oItemList.CHOSED_ID > 0) Then
                    m_OPERACIJA.USER_ASSIGNED = oItemList.CHOSED_NAME
                    m_OPERACIJA.USER_ID = oItemList.CHOSED_ID
                    lblUserAssigned.Text = oItemList.CHOSED_NAME
                    btnListUsers.Focus()

                End If


            End If
            oItemList.Dispose()

        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter triggers a save in any mode except read-only (2), through the same path as the Save
    ''' button.
    ''' </summary>
    Private Sub nePlanedHours_KeyDown(sender As Object, e As KeyEventArgs)

        If (e.KeyCode = Keys.Enter And m_mode <> 2) Then

            btnSave_Click(Nothing, Nothing)

        End If

    End Sub

    ''' <summary>
    ''' Wired to lblTehnology; it shows the detail of the current technology. Any error here is
    ''' ignored without a message.
    ''' </summary>
    Private Sub lblUserAssigned_Click(sender As Object, e As EventArgs) Handles lblTehnology.Click
        Try


            ShowTehnologijaDetail(m_OPERACIJA.TEH_ID)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblArtikal_Click(sender As Object, e As EventArgs) Handles lblUserAssigned.Click

        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A chosen status with a positive ID sets both the name and SNS_ID. A non-zero SNS_ID is what
    ''' ValidateFields requires.
    ''' </summary>
    Private Sub btnListStatus_Click(sender As Object, e As EventArgs) Handles btnListStatus.Click


        Try
            Dim oItemList As New frm_SER_StatusLista(True, True, False)
            If (oItemList.ShowDialog() = DialogResult.OK) Then

                If (oItemList.CHOSED_ID > 0) Then

                    m_OPERACIJA.STATUS = oItemList.CHOSED_NAME
                    lblStatus.Text = oItemList.CHOSED_NAME
                    m_OPERACIJA.SNS_ID = oItemList.CHOSED_ID

                End If
            End If
            oItemList.Dispose()

        Catch ex As Exception

            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

End Class
