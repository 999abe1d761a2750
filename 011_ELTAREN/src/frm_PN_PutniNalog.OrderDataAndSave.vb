' Shows and edits one travel order held in m_PutniNalog, switching the form between three modes
' stored in m_mode: 3 starts a new order, 1 makes a loaded order editable, and 2 shows it
' read-only. LoadData copies the order's fields into the controls and binds the cost grids, and
' SetData copies the edited fields back. The save handler runs ValidateFields, then SetData, then
' Insert or Update, and finally LoadData to return to view mode. Company, contact and vehicle IDs
' are written straight onto the order by the lookup dialogs rather than by SetData. Totals are
' summed from the order's cost table and three filtered views, and the advances and costs are
' refetched through frm_PN_DB_Get.
Imports DRATATO
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Functions
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Partial Public Class frm_PN_PutniNalog
    Inherits Form

    ''' <summary>
    ''' Shared by modes 3 and 1: hides the lower panel of both split containers and swaps Edit/Close
    ''' for Save/Cancel, so the form cannot be closed directly while editing.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        Me.ActiveControl = btnListContacts
        CancelToolStripMenuItem.Enabled = True
        SplitContainer1.Panel2Collapsed = True
        SplitContainer2.Panel2Collapsed = True

        btnEdit.Visible = False
        btnSave.Visible = True

        btnListVozila.Visible = True
        ' The company picker is offered only when several companies are allowed; otherwise
        ' SetMode(3) presets the company from the settings.
        btnListCompanies.Visible = G_Postavke_PN.COMPANY_MULTI
        btnListContacts.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False

        ' The three lookup labels are sized 30 pixels narrower than the destination box.
        lblCompanyName.Width = txtOdrediste.Width - 30
        lblVozilo.Width = txtOdrediste.Width - 30
        lblContact.Width = txtOdrediste.Width - 30

        ' A single flag is passed to every editor, so all of them become editable together.
        Dim bIsEditable As Boolean = True
        SET_GUI_TEXTBOX(txtDescription, bIsEditable, True, False)
        SET_GUI_TEXTBOX(txtIzvjestaj, bIsEditable, True, False)
        SET_GUI_TEXTBOX(txtOdrediste, bIsEditable, False, False)
        SET_GUI_TEXTBOX(txtTroskoviTerete, bIsEditable, False, False)
        SET_GUI_TEXTBOX(txtZadatak, bIsEditable, True, False)

        SET_GUI_NUMERIC_EDITOR(numDNEVNICA, bIsEditable, True, 2)
        SET_GUI_NUMERIC_EDITOR(numTrajanje, bIsEditable, False, 2)

        SET_GUI_FORM_CALENDAR_COMBO(dtDatePN, bIsEditable)
        SET_GUI_FORM_CALENDAR_COMBO(dtIsplata, bIsEditable)

    End Sub

    ''' <summary>
    ''' m_mode is stored before any branching because the save, cancel and clear handlers later
    ''' decide their behaviour from it; a value other than 1, 2 or 3 only stores m_mode and leaves
    ''' the GUI unchanged.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        Try

            m_mode = mode
            If mode = 3 Then

                ' Mode 3 clears the controls and builds a fresh order object, so nothing from a
                ' previously loaded order carries over.
                ClearControls()
                m_PutniNalog = New PN_PutniNalog
                m_PutniNalog.TIP_ID = 1
                Text = "Novi putni nalog"
                dtDatePN.Value = Now
                ' The payout date starts empty; SetData later writes it back through Check_DBNULL.
                dtIsplata.Value = Nothing
                txtTroskoviTerete.Text = G_Postavke_PN.TROSAK_TERETI
                numDNEVNICA.Value = G_Postavke_PN.DNEVNICA
                ' The company is preset only when multiple companies are off and a default company
                ' is configured; otherwise the user must pick one, because ValidateFields rejects
                ' COMPANY_ID 0.
                If Not G_Postavke_PN.COMPANY_MULTI And Not G_Postavke_PN.COMPANY Is Nothing Then

                    m_PutniNalog.COMPANY_ID = G_Postavke_PN.COMPANY.Company_ID
                    lblCompanyName.Text = G_Postavke_PN.COMPANY.CompanyName
                End If

                SetGUI_EditMode()

            ElseIf mode = 1 Then 'SET EDITABLE

                SetGUI_EditMode()


            ElseIf mode = 2 Then
                'set GUI as view mode
                SetGUI_ReadOnlyMode()

            End If


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the given object as the current order and switches to view mode first. It clears the
    ''' controls after SetMode and then fills every field from the object, so it serves both the
    ''' initial display and the refresh after save or cancel.
    ''' </summary>
    Public Sub LoadData(oPN As PN_PutniNalog)
        Try

            m_PutniNalog = oPN
            SetMode(2)
            ClearControls()
            lblTitle.Text = "Putni nalog: " & m_PutniNalog.LABELA
            lblBrojPN.Text = m_PutniNalog.LABELA
            txtZadatak.Text = m_PutniNalog.ZADATAK
            txtIzvjestaj.Text = m_PutniNalog.IZVJESTAJ
            lblCompanyName.Text = m_PutniNalog.COMPANY_NAME
            lblVozilo.Text = m_PutniNalog.VOZILO
            lblContact.Text = m_PutniNalog.CONTACT_NAME
            txtOdrediste.Text = m_PutniNalog.ODREDISTE
            txtTroskoviTerete.Text = m_PutniNalog.TROSAK_TERETI
            txtDescription.Text = m_PutniNalog.PN_DESCRIPTION
            numDNEVNICA.Value = m_PutniNalog.DNEVNICA
            numTrajanje.Value = m_PutniNalog.DURATION
            dtDatePN.Value = m_PutniNalog.DATE_PUTNI_NALOG
            dtIsplata.Value = Mod_Main.Check_DBNULL(m_PutniNalog.PN_DATE_ISPLATA)
            ' The grids are bound to the same table and views that the Get functions sum, so the
            ' labels always match what the grids show.
            grdIAkontacija.DataSource = m_PutniNalog.dtAkontacija
            grdDnevnice.DataSource = m_PutniNalog.dvDnev
            grdRest.DataSource = m_PutniNalog.dvOstalo
            grdTrosakPrijevoz.DataSource = m_PutniNalog.dvPut
            SetRacunLabels()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Example: daily allowances 100, transport 50, other 20 and advances 60 give 170 as the cost
    ''' total (when every cost row has type 1, 2 or 3), -60 for the advance and 110 as the final
    ''' total. The cost total comes from GetTroskovi, which sums the whole cost table, not the three
    ''' subtotals.
    ''' </summary>
    Public Sub SetRacunLabels()
        Try
            lblTrosDnevnice.Text = DoubleToString(GetTrosDnevnice())
            lblTrosPrijevoz.Text = DoubleToString(GetTrosPut())
            lblTrosOstalo.Text = DoubleToString(GetTrosOstalo())
            lblTrosakUkupno.Text = DoubleToString(GetTroskovi())
            ' The advance is shown negated, so it reads as a deduction from the costs.
            lblTrosAkontacija.Text = DoubleToString(-GetAkontacija())
            lblTrosTOTAL.Text = DoubleToString(GetTroskovi() - GetAkontacija())
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Sums IZNOS_TOTAL over every advance row. If an error occurs, a message is shown and the sum
    ''' gathered so far is returned.
    ''' </summary>
    Public Function GetAkontacija() As Double
        Dim a As Double
        Try
            For i As Integer = 0 To m_PutniNalog.dtAkontacija.Rows.Count - 1
                a += GetValue(m_PutniNalog.dtAkontacija.Rows(i), "IZNOS_TOTAL")
            Next

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return a
    End Function
    ''' <summary>
    ''' Iterates the dvDnev view, so only rows passing its filter count (PNT_TIP_ID=1 once
    ''' Reloadtroskovi has built it). GetTrosPut and GetTrosOstalo work the same way over dvPut and
    ''' dvOstalo.
    ''' </summary>
    Public Function GetTrosDnevnice() As Double
        Dim a As Double
        Try
            For i As Integer = 0 To m_PutniNalog.dvDnev.Count - 1
                a += GetValue(m_PutniNalog.dvDnev.Item(i).Row, "PNT_TOTAL_IZNOS")
            Next

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return a
    End Function
    Public Function GetTrosPut() As Double
        Dim a As Double
        Try
            For i As Integer = 0 To m_PutniNalog.dvPut.Count - 1
                a += GetValue(m_PutniNalog.dvPut.Item(i).Row, "PNT_TOTAL_IZNOS")
            Next


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return a
    End Function
    Public Function GetTrosOstalo() As Double
        Dim a As Double
        Try
            For i As Integer = 0 To m_PutniNalog.dvOstalo.Count - 1
                a += GetValue(m_PutniNalog.dvOstalo.Item(i).Row, "PNT_TOTAL_IZNOS")
            Next


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return a
    End Function
    ''' <summary>
    ''' Sums PNT_TOTAL_IZNOS over the whole unfiltered cost table, so a row of any type adds to this
    ''' total even if it falls in none of the three views.
    ''' </summary>
    Public Function GetTroskovi() As Double
        Dim a As Double
        Try
            For i As Integer = 0 To m_PutniNalog.dtTrosak.Rows.Count - 1
                a += GetValue(m_PutniNalog.dtTrosak.Rows(i), "PNT_TOTAL_IZNOS")
            Next


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return a
    End Function
    ''' <summary>
    ''' Resets only the task, destination, order date and the four labels; the remaining editors
    ''' keep their values until LoadData or SetMode(3) overwrites them.
    ''' </summary>
    Public Sub ClearControls()
        Try
            txtZadatak.Text = ""
            txtOdrediste.Text = ""
            dtDatePN.Value = Nothing
            lblCompanyName.Text = ""
            lblVozilo.Text = ""
            lblContact.Text = ""
            lblBrojPN.Text = ""
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, which gets the focus and the only
    ''' message shown. An exception also yields False.
    ''' </summary>
    Public Function ValidateFields() As Boolean

        Dim bIsValid As Boolean = True
        Try


            Dim sMsg As String = ""
            ' An empty calendar combo returns DBNull rather than Nothing, hence IsDBNull.
            If IsDBNull(dtDatePN.Value) Then
                sMsg = "Unesite datum!"
                dtDatePN.Focus()
                bIsValid = False

            ElseIf m_PutniNalog.COMPANY_ID = 0 Then

                sMsg = "Unesite firmu!"
                btnListCompanies.Focus()
                bIsValid = False

            ElseIf m_PutniNalog.CONTACT_ID.Equals(Guid.Empty) Then

                sMsg = "Unesite djelatnika!"
                btnListContacts.Focus()
                bIsValid = False

            ElseIf txtOdrediste.Text = "" Then

                sMsg = "Unesite odredište!"
                txtOdrediste.Focus()
                bIsValid = False

            ElseIf numTrajanje.Value = 0 Then

                sMsg = "Unesite trajanje!"
                numTrajanje.Focus()
                bIsValid = False

            ElseIf txtTroskoviTerete.Text.Trim = "" Then

                sMsg = "Unesite koga se tereti za troškove!"
                txtTroskoviTerete.Focus()
                bIsValid = False

            ElseIf numDNEVNICA.Value = 0 Then

                sMsg = "Unesite dnevnicu!"
                numDNEVNICA.Focus()
                bIsValid = False

            End If

            If Not bIsValid Then

                MessageBox.Show(sMsg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            bIsValid = False
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

        Return bIsValid

    End Function

    ''' <summary>
    ''' Must run after ValidateFields and before Insert/Update. The company, contact and vehicle
    ''' fields are left alone because the lookup handlers already set them on the object.
    ''' </summary>
    Public Sub SetData()

        Try
            m_PutniNalog.DATE_PUTNI_NALOG = Mod_Main.Check_DBNULL(dtDatePN.Value)
            m_PutniNalog.PN_DATE_ISPLATA = Mod_Main.Check_DBNULL(dtIsplata.Value)
            m_PutniNalog.PN_DESCRIPTION = txtDescription.Text
            m_PutniNalog.ODREDISTE = txtOdrediste.Text
            m_PutniNalog.ZADATAK = txtZadatak.Text
            m_PutniNalog.IZVJESTAJ = txtIzvjestaj.Text
            m_PutniNalog.TROSAK_TERETI = txtTroskoviTerete.Text
            m_PutniNalog.DNEVNICA = GetDouble(numDNEVNICA.Value)
            m_PutniNalog.DURATION = GetDouble(numTrajanje.Value)

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try

            ' Nothing is written when validation fails, and the form stays in its current mode.
            If ValidateFields() Then

                SetData()
                ' Mode 3 inserts a new record; any other mode (in practice 1) updates the existing
                ' one.
                If m_mode = 3 Then
                    m_PutniNalog.Insert()

                    ' The flag is reset before asking, so the duplicate question appears only once
                    ' per save. On Yes, cost entries from m_duplicate_nalog_ID are copied onto the
                    ' ID the order holds after Insert.
                    If m_IsDuplicated Then
                        m_IsDuplicated = False
                        If MessageBox.Show("Želite li duplicirati unose za dnevnice?", "Upit", MessageBoxButtons.YesNo) = DialogResult.Yes Then


                            Dim DB_PN As New DAL_DB_PUTNI_NALOZI(G_ConString)
                            Try
                                DB_PN.PN_PUTNINALOGTROSKOVI_DUPLICATE(m_PutniNalog.ID, m_duplicate_nalog_ID, 1)
                            Finally
                                DB_PN.Dispose()
                            End Try
                            ' Refetches the costs so the grids and totals include the copied
                            ' entries.
                            Reloadtroskovi()

                        End If
                    End If
                Else
                    m_PutniNalog.Update()

                End If
                bIsChanged = True
                ' Reloading from the saved object puts the form back into view mode.
                LoadData(m_PutniNalog)

            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        SetMode(1)
    End Sub

    ''' <summary>
    ''' A chosen company also clears the contact, because the contact dialog is opened for a
    ''' specific company ID and the old contact may not belong to the new company.
    ''' </summary>
    Private Sub btnListCompanies_Click(sender As Object, e As EventArgs) Handles btnListCompanies.Click
        Try


            Dim frm As frm_BASE_CompanyList = New frm_BASE_CompanyList(1, True, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then

                m_PutniNalog.COMPANY_NAME = frm.CHOSED_COMPANY_NAME
                lblCompanyName.Text = frm.CHOSED_COMPANY_NAME
                m_PutniNalog.COMPANY_ID = frm.CHOSED_COMPANY_ID

                m_PutniNalog.CONTACT_ID = Guid.Empty
                m_PutniNalog.CONTACT_NAME = ""
                lblContact.Text = ""
            End If
            ' The dialog is disposed only when no exception occurs before this line.
            frm.Dispose()


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the text of whichever control opened the context menu; failures are ignored silently.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem2.Click, KopirajToolStripMenuItem.Click
        Try
            Dim menu As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim strip As ContextMenuStrip = CType(menu.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(strip.SourceControl.Text, False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears the company, contact or vehicle link for the label that opened the menu. It does
    ''' nothing in view mode, so a read-only order cannot be altered from the menu.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click

        If m_mode = 2 Then Exit Sub

        Dim menu As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim strip As ContextMenuStrip = CType(menu.Owner, ContextMenuStrip)
        If strip.SourceControl.Equals(lblCompanyName) Then

            m_PutniNalog.COMPANY_ID = 0
            lblCompanyName.Text = ""

        ElseIf strip.SourceControl.Equals(lblContact) Then

            m_PutniNalog.CONTACT_ID = Guid.Empty
            lblContact.Text = ""

        ElseIf strip.SourceControl.Equals(lblVozilo) Then

            m_PutniNalog.VOZILO_ID = 0
            lblVozilo.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' The contact dialog returns the contact's company as well, so picking a contact overwrites
    ''' the company name and ID too.
    ''' </summary>
    Private Sub btnListContactsNarucitelj_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try
            Dim frm As frm_BASE_ContactList = New frm_BASE_ContactList(m_PutniNalog.COMPANY_ID, m_PutniNalog.COMPANY_NAME, True)


            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_PutniNalog.CONTACT_NAME = frm.CHOSED_CONTACT_NAME
                lblContact.Text = frm.CHOSED_CONTACT_NAME
                m_PutniNalog.CONTACT_ID = frm.CHOSED_CONTACT_ID
                m_PutniNalog.COMPANY_NAME = frm.CHOSED_COMPANY_NAME
                lblCompanyName.Text = frm.CHOSED_COMPANY_NAME
                m_PutniNalog.COMPANY_ID = frm.CHOSED_COMPANY_ID

            End If
            frm.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Right click opens the context menu at the label's top-left corner; left click shows the
    ''' company's details.
    ''' </summary>
    Private Sub lblCompanyNameNarucitelj_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblCompanyName.MouseClick
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then

                ContextMenuStrip.Show(CType(sender, Control), New Point(0, 0))

            ElseIf e.Button = Windows.Forms.MouseButtons.Left Then

                ShowCompanyDetail(m_PutniNalog.COMPANY_ID)

            End If


        Catch ex As Exception

        End Try
    End Sub


    Private Sub lblContactyName_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblContact.MouseClick
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then

                ContextMenuStrip.Show(CType(sender, Control), New Point(0, 0))

            ElseIf e.Button = Windows.Forms.MouseButtons.Left Then

                ShowContactDetail(m_PutniNalog.CONTACT_ID, 2, False)

            End If


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' A vehicle can be picked only after a company, because the resource list is opened with that
    ''' company's ID and name.
    ''' </summary>
    Private Sub btnListVozila_Click(sender As Object, e As EventArgs) Handles btnListVozila.Click
        Try


            If m_PutniNalog.COMPANY_ID = 0 Then


                MessageBox.Show("Odaberite firmu", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else
                Dim frm As frm_ResourceLista = New frm_ResourceLista(True, 1, m_PutniNalog.COMPANY_ID, m_PutniNalog.COMPANY_NAME)
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then

                    lblVozilo.Text = frm.CHOSED_NAME
                    m_PutniNalog.VOZILO_ID = frm.CHOSED_ID

                End If
                frm.Dispose()


            End If


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' In edit mode, calls Refresh on the order and reloads the controls from it, returning to view
    ''' mode. In any other mode the form closes.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        If m_mode = 1 Then
            m_PutniNalog.Refresh()
            LoadData(m_PutniNalog)
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Opens the advance dialog in mode 3 for this order's ID, and refetches the advances only if
    ''' that dialog reports a change.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAddAkontacija.Click
        Try
            Dim frm As New frm_PN_Akontacija
            frm.SetMode(3)
            frm.SetPN_ID(m_PutniNalog.ID)
            frm.ShowDialog()
            If frm.ISChanged Then
                ReloadAkontacije()
            End If
            frm.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs action 24 for the order's ID in a modal fetch dialog. On success the first returned
    ''' table replaces dtAkontacija, the grid is rebound and the totals are recalculated; otherwise
    ''' the dialog's error text is shown.
    ''' </summary>
    Public Sub ReloadAkontacije()
        Try
            Dim frm As New frm_PN_DB_Get
            frm.SetAction(24, m_PutniNalog.ID)
            frm.ShowDialog()
            If frm.isOK Then

                Dim oData As DataSet = frm.ResObj
                m_PutniNalog.dtAkontacija = oData.Tables(0)
                grdIAkontacija.DataSource = m_PutniNalog.dtAkontacija
                SetRacunLabels()

            Else
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If


            frm.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs action 25 and splits the single returned cost table into three views by PNT_TIP_ID. The
    ''' views are stored back on the order so the Get functions and any later LoadData use them.
    ''' Example: a row with PNT_TIP_ID=2 and PNT_TOTAL_IZNOS 40 shows only in the transport grid and
    ''' adds 40 to both GetTrosPut and GetTroskovi.
    ''' </summary>
    Public Sub Reloadtroskovi()
        Try
            Dim frm As New frm_PN_DB_Get
            frm.SetAction(25, m_PutniNalog.ID)
            frm.ShowDialog()
            If frm.isOK Then

                Dim oData As DataSet = frm.ResObj
                m_PutniNalog.dtTrosak = oData.Tables(0)

                Dim dvDnev As DataView = New DataView(m_PutniNalog.dtTrosak)
                Dim dvPut As DataView = New DataView(m_PutniNalog.dtTrosak)
                Dim dvOstalo As DataView = New DataView(m_PutniNalog.dtTrosak)
                dvDnev.RowFilter = "PNT_TIP_ID=1"
                dvPut.RowFilter = "PNT_TIP_ID=2"
                dvOstalo.RowFilter = "PNT_TIP_ID=3"
                grdDnevnice.DataSource = dvDnev
                grdRest.DataSource = dvOstalo
                grdTrosakPrijevoz.DataSource = dvPut
                m_PutniNalog.dvDnev = dvDnev
                m_PutniNalog.dvOstalo = dvOstalo
                m_PutniNalog.dvPut = dvPut
                SetRacunLabels()

            Else
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If


            frm.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub



End Class
