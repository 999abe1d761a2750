' Drives a reservation form that creates or edits one reservation, kept in the shared
' m_Reservation object, whose mode is held in m_Mode. Picker buttons open modal list dialogs and
' copy the chosen id and name into both m_Reservation and the matching label. Link labels open
' detail views for the id stored there. Saving and reloading go through a modal frm_BASE_DB_Get
' dialog that takes a numeric action code. Mode 3 counts as a new record: saving it uses action
' 304, and after success the form switches to mode 2. In mode 2, btnEdit switches to mode 1.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Partial Public Class frm_REZ_RezervacijaItem2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unlocks the form for editing by swapping the view and edit buttons and enabling the date,
    ''' text and numeric editors. It also decides which pickers appear, based on the shared
    ''' reservation type and the licence.
    ''' </summary>
    Sub SetGUI_EditMode()
        Try
            PonistiToolStripMenuItem.Enabled = True
            btnEdit.Visible = False
            btnSave.Visible = True
            btnCancel.Visible = True
            btnClose.Visible = False
            cbAlldayEvent.Enabled = True

            ' Leaves room beside lblUpit for a picker button of btnListKorisnik's width plus a 5
            ' pixel gap, using lblNalog's width as the full row width.
            lblUpit.Width = lblNalog.Width - btnListKorisnik.Width - 5

            mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtEndDate, True)

            mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtStartDate, True)

            mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtKarticaValjanost, True)


            mod_GUI.SET_GUI_TEXTBOX(txtNapomena, True, False, False)
            mod_GUI.SET_GUI_TEXTBOX(txtKarticaBroj, True, False, False)
            mod_GUI.SET_GUI_TEXTBOX(txtKarticaKontrolniBroj, True, False, False)


            mod_GUI.SET_GUI_NUMERIC_EDITOR(neBrojDjece, True, False, 2)
            mod_GUI.SET_GUI_NUMERIC_EDITOR(neBrojOdraslih, True, False, 2)

            btnListPaymentType.Visible = True
            btnListComp.Visible = True
            btnListContacts.Visible = True

            btnListStatus.Visible = True

            btnListUpiti.Visible = True

            ' Type 0 assigns a user and a resource through separate pickers, while any other type
            ' uses a single reservation-resource picker. The label widths are swapped so that only
            ' the label next to a visible button is shortened.
            If G_Postavke_DB.REZ_TYPE = 0 Then

                btnListKorisnik.Visible = True
                btnListResursa.Visible = True
                btnListRezervacijaResursa.Visible = False
                lbl_KorDodjeljen.Width = lblNalog.Width - btnListKorisnik.Width - 5
                lblRezervacijaResursa.Width = lblNalog.Width

            Else

                ' Any non-zero type is forced to 1 in the shared settings object, so every later
                ' reader of G_Postavke_DB.REZ_TYPE sees 1, not the original value.
                G_Postavke_DB.REZ_TYPE = 1

                btnListKorisnik.Visible = False
                btnListResursa.Visible = False

                btnListRezervacijaResursa.Visible = True
                lbl_KorDodjeljen.Width = lblNalog.Width
                lblRezervacijaResursa.Width = lblNalog.Width - btnListKorisnik.Width - 5

            End If

            ' The membership card button appears only when the licence has membership registered.
            If G_LicenceStruct.IS_Clanarine_Registered Then
                btnMembershipCard.Visible = True
            Else

                btnMembershipCard.Visible = False
            End If

            SplitContainer1.Panel2Collapsed = False

            SplitContainer2.Panel2Collapsed = True

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Applies the tooltips, the shared colour scheme and the title, link and value label styles on
    ''' load. The new-bill button is disabled when the local SHOW_NEW_BILL setting is off.
    ''' </summary>
    Private Sub frm_RES_ResoutceRezervacija_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call LoadStaticStrings()


        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_FormBackground

        SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground
        SplitContainer2.Panel2.BackColor = Var_Color_PanelBackground


        mod_GUI.SET_GUI_TITLE_SMALL(lblTitle1)

        mod_GUI.SET_GUI_TITLE_SMALL(lblTitle3)

        mod_GUI.SET_GUI_LABEL_LINK(lblBill, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblResurs, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblUpit, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblContact, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblCompany, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblNalog, False)
        mod_GUI.SET_GUI_LABEL_LINK(lbl_KorDodjeljen, False)


        mod_GUI.SET_GUI_LABEL_LINK(lblNote, False)

        mod_GUI.SET_GUI_LABEL_LINK(lblMembershipCard, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblStatus, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblPaymentType, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblRezervacijaResursa, False)


        If Not G_Postavke_LOCAL.SHOW_NEW_BILL Then
            btnRacun.Enabled = False
        End If

        UltraTabControl2.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
        UltraTabControl2.Appearance.BackColor = Var_Color_FormBackground

    End Sub


    ''' <summary>
    ''' Sets the Croatian tooltip texts. The texts name keyboard shortcuts, but these methods only
    ''' set the tooltip strings.
    ''' </summary>
    Sub LoadStaticStrings()
        Try


            ttInfo.SetToolTip(btnListContacts, "Lista stranki")
            ttInfo.SetToolTip(btnAdd, "Dodavanje stavke (F5 ili Insert)")
            ttInfo.SetToolTip(btnDetail, "Detalji stavke")
            ttInfo.SetToolTip(btnDelete, "Brisanje stavke")

            ttInfo.SetToolTip(btnEdit, "Izmjena naloga (F6)")
            ttInfo.SetToolTip(btnSave, "Spremanje naloga (F9)")
            ttInfo.SetToolTip(btnClose, "Zatvaranje naloga (Esc)")
            ttInfo.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only users with reservation administration rights, or admins, may edit. Otherwise an error
    ''' box is shown and the mode stays unchanged.
    ''' </summary>
    Private Sub btnEdit_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If Not (G_Korisnik_Logged.USR_REZ_CAN_ADMINISTRATE Or G_Korisnik_Logged.IsAdmin) Then
            MessageBox.Show("Korisnik nema ovlasti za administraciju rezervacija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        ' Only a form in mode 2 switches to mode 1, so a click in any other mode does nothing
        ' after the rights check.
        If m_Mode = 2 Then
            SetMode(1)

        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub


    ''' <summary>
    ''' A left click on the note label opens the linked note by its KORESPODENCIJA_ID. Other mouse
    ''' buttons are ignored.
    ''' </summary>
    Private Sub lblPredmet_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblNote.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call DRATATO.mod_Functions.ShowNoteDetail(m_Reservation.KORESPODENCIJA_ID)

        End If


    End Sub

    ''' <summary>
    ''' Starts a new reservation from a note. SetMode(3) runs first, so that a later save inserts
    ''' the record (action 304). The note's id and title, company and contact are then copied into
    ''' m_Reservation.
    ''' </summary>
    Sub SetNote(ByVal oNote As CRM_Note)
        Try


            SetMode(3)
            m_Reservation.KORESPODENCIJA_ID = oNote.NoteID
            m_Reservation.NASLOV = oNote.NoteTitle

            m_Reservation.COMPANY = oNote.CompanyName
            m_Reservation.COMPANY_ID = oNote.CompanyID


            m_Reservation.CONTACT = oNote.ContactName
            m_Reservation.CONTACT_ID = oNote.ContactID


            ' Only the note label is refreshed here, even though company and contact are also
            ' copied into m_Reservation.
            lblNote.Text = oNote.NoteTitle
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Saving needs SetData and then ValidateFields to both return True, in that order. Fields are
    ''' copied into m_Reservation before they are validated.
    ''' </summary>
    Private Sub btnSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click


        Dim bIsNew As Boolean


        Try
            If SetData() Then
                If ValidateFields() Then

                    Dim oFrm As New frm_BASE_DB_Get
                    ' Mode 3 sends action 304, and bIsNew is set. Any other mode sends action 305
                    ' with the same reservation object.
                    If m_Mode = 3 Then
                        oFrm.SetAction(304, m_Reservation)
                        bIsNew = True
                    Else
                        oFrm.SetAction(305, m_Reservation)

                    End If
                    oFrm.ShowDialog()

                    ' ISChanged is set after any successful save. A new record is refreshed and
                    ' redisplayed in mode 2, so the form stays open. A successful edit instead
                    ' sets DialogResult to OK, which closes the modal form.
                    If oFrm.isOK Then
                        ISChanged = True
                        If bIsNew Then
                            m_Reservation.Refresh()
                            SetMode(2)
                            LoadData(m_Reservation)
                        Else
                            DialogResult = Windows.Forms.DialogResult.OK
                        End If

                    Else
                        ' On failure, the error text collected by the database dialog is shown,
                        ' and the form keeps its current mode and data.
                        MessageBox.Show(oFrm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                    oFrm.Dispose()
                End If

            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try

            ' A new record in mode 3 is closed directly through btnClose_Click. In other modes,
            ' DialogResult is set to Cancel, which closes a modally shown form and reports
            ' cancellation to the caller.
            If m_Mode = 3 Then
                btnClose_Click(Nothing, Nothing)
            Else
                DialogResult = Windows.Forms.DialogResult.Cancel

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the reservation by its ID through action 307. On success, the object returned in
    ''' ResObj is passed to LoadData. On failure, the dialog's error text is shown.
    ''' </summary>
    Sub RefreshData()
        Try
            Dim oFrm As New frm_BASE_DB_Get
            oFrm.SetAction(307, m_Reservation.ID)
            oFrm.ShowDialog()

            If oFrm.isOK Then

                LoadData(oFrm.ResObj)

            Else
                MessageBox.Show(oFrm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
            oFrm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the chosen company into m_Reservation and its label. The reservation then carries no
    ''' membership card picked before the change, because MEM_ID is reset to 0 and the card label is
    ''' cleared.
    ''' </summary>
    Private Sub btnListComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListComp.Click
        Try
            Using frm As New frm_BASE_CompanyList(1, True, False)

            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_Reservation.COMPANY = frm.CHOSED_COMPANY_NAME
                lblCompany.Text = frm.CHOSED_COMPANY_NAME
                m_Reservation.COMPANY_ID = frm.CHOSED_COMPANY_ID

                m_Reservation.MEM_ID = 0
                lblMembershipCard.Text = ""
            End If
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the chosen contact and clears the membership card in the same way as the company
    ''' picker. It can then warn about missing contact data.
    ''' </summary>
    Private Sub btnListContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListContacts.Click
        Try
            Using frm As New frm_BASE_ContactList(0, "", True)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then

                m_Reservation.CONTACT = frm.CHOSED_CONTACT_NAME
                lblContact.Text = frm.CHOSED_CONTACT_NAME
                m_Reservation.CONTACT_ID = frm.CHOSED_CONTACT_ID

                m_Reservation.MEM_ID = 0
                lblMembershipCard.Text = ""

                ' The check runs when either local setting is on. Each setting tests only its own
                ' field: the mobile number or the e-mail.
                If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MAIL _
                   Or G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MOB Then
                    Try
                        Dim txt As String = ""

                        If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MOB = True And frm.CHOSED_CONTACT_MOBILE = "" Then
                            txt = "Kontakt nema unesen broj mobitela!"
                        End If

                        If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MAIL = True And frm.CHOSED_CONTACT_MAIL = "" Then
                            ' If only the e-mail is missing, txt starts with a newline. The Trim
                            ' below removes it, so the message begins with the e-mail line.
                            txt &= vbNewLine & "Kontakt nema unesen e-mail!"
                        End If

                        If txt <> "" Then
                            txt = txt.Trim & vbNewLine & "Želite li unijti podatak koji nedostaje?"
                            ' Choosing OK opens the contact's detail view. The contact is already
                            ' copied at this point, and errors inside this block do not undo that
                            ' selection.
                            If MessageBox.Show(txt, "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                                Call DRATATO.mod_Functions.ShowContactDetail(frm.CHOSED_CONTACT_ID, 2, False)
                            End If
                        End If

                    Catch ex As Exception
                    End Try

                End If
            End If
            End Using


        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Sets the assigned user, both the name and KOR_ID_DODJELJEN, from the user list dialog.
    ''' </summary>
    Private Sub btnListKorisnik_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListKorisnik.Click
        Try

            Using frm As New frm_BASE_UserList_1(True, True, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_Reservation.KORISNIK_DODJELJEN = frm.CHOSED_USER
                lbl_KorDodjeljen.Text = frm.CHOSED_USER
                m_Reservation.KOR_ID_DODJELJEN = frm.CHOSED_USER_ID
            End If
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Try
            ' Only positive company ids open the detail view, so a reservation without a company
            ' does nothing on click.
            If m_Reservation.COMPANY_ID > 0 Then
                DRATATO.mod_Functions.ShowCompanyDetail(m_Reservation.COMPANY_ID)

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub lblContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblContact.Click
        Try
            ' Comparing with Nothing tests against the default value of the id's type, which is 0
            ' for a numeric id.
            If m_Reservation.CONTACT_ID <> Nothing Then
                DRATATO.mod_Functions.ShowContactDetail(m_Reservation.CONTACT_ID, 2, False)

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub lbl_KorDodjeljen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_KorDodjeljen.Click
        Try
            If m_Reservation.KOR_ID_DODJELJEN <> 0 Then
                DRATATO.mod_Functions.ShowUserDetail(m_Reservation.KOR_ID_DODJELJEN)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Handles btnListStatus despite its name. It copies the chosen status name and id into
    ''' m_Reservation and lblStatus.
    ''' </summary>
    Private Sub btnListKalendarTip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListStatus.Click
        Try
            Using frm As New frm_RezervacijaItemStatusLista(True)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_Reservation.STATUS_NAZIV = frm.CHOSED_NAME
                lblStatus.Text = frm.CHOSED_NAME
                m_Reservation.STATUS_ID = frm.CHOSED_ID
            End If
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the creating user's detail view when KOR_ID_KREIRAO is non-zero.
    ''' </summary>
    Private Sub lblUserCreated_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If m_Reservation.KOR_ID_KREIRAO <> 0 Then
                DRATATO.mod_Functions.ShowUserDetail(m_Reservation.KOR_ID_KREIRAO)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen resource name and id into m_Reservation and lblResurs.
    ''' </summary>
    Private Sub btnListaResursa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListResursa.Click
        Try
            Using frm As New frm_ResourceLista(True, 0, 0, "")
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_Reservation.RESOURCE_NAZIV = frm.CHOSED_NAME
                lblResurs.Text = frm.CHOSED_NAME
                m_Reservation.RESOURCE_ID = frm.CHOSED_ID
            End If
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub lblResurs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblResurs.Click

        Try
            ' Only positive resource ids open the resource detail.
            If m_Reservation.RESOURCE_ID > 0 Then

                ShowResourseDetail(m_Reservation.RESOURCE_ID)


            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnListPaymentType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListPaymentType.Click
        Try

            Using frm As New frm_BASE_PaymentTypeista(True, False, False, False, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' A selection whose id is not positive leaves the current payment type untouched,
                ' even though the dialog returned OK.
                If frm.CHOSED_PT_ID > 0 Then

                    m_Reservation.NP_NAZIV = frm.CHOSED_PT_NAME
                    lblPaymentType.Text = frm.CHOSED_PT_NAME
                    m_Reservation.NP_ID = frm.CHOSED_PT_ID

                End If

            End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

#Region "Bill Grid "


    ''' <summary>
    ''' Opens the item detail only when the double click lands on a grid cell. The cursor's screen
    ''' position is converted to grid client coordinates before the hit test.
    ''' </summary>
    Private Sub grdStavke_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdStavke.DoubleClick

        Try

            Dim p As Point = Cursor.Position
            p = grdStavke.PointToClient(p)
            Dim clickedElement As UIElement = grdStavke.DisplayLayout.UIElement.ElementFromPoint(p)
            ' Making sure value is valid  
            If Not clickedElement Is Nothing Then
                ' The hit element can be a child inside a cell, such as its text, so the loop
                ' walks up through Parent until it finds a CellUIElement or runs out of parents.
                Do Until clickedElement Is Nothing
                    ' Checking if the row was clicked on  
                    If clickedElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.CellUIElement) Then
                        ' btnDetail_Click_1 is called only once the detail button's window handle
                        ' exists.
                        If btnDetail.IsHandleCreated Then
                            btnDetail_Click_1(Nothing, Nothing)
                        End If
                        Exit Do
                    ElseIf clickedElement.GetType Is GetType(Infragistics.Win.UltraWinGrid.HeaderUIElement) Then
                    ElseIf clickedElement.Control.GetType Is GetType(UltraWinGrid.UltraGrid) Then
                    End If
                    clickedElement = clickedElement.Parent
                Loop

            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' On a grid data error, the offending cell is blanked and the event is cancelled, so the
    ''' grid's own error handling does not run.
    ''' </summary>
    Private Sub grdStavke_Error(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles grdStavke.Error
        Try


            e.DataErrorInfo.Cell.Value = ""
            e.Cancel = True

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' After a dropdown list in a grid cell closes, the row is filled from the chosen article and
    ''' the bill is recalculated. Nothing happens while IsBussy is set.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp

        If IsBussy Then Exit Sub

        Dim r As UltraGridRow = e.Cell.Row
        Dim iIDOpis As Integer
        Dim oFinArtical As FIN_Artical = Nothing
        Dim oSelMatt As BASE_IMPUT
        Dim sTemp As String
        Dim Index As Integer
        Dim ivl As IValueList

        ivl = e.Cell.Column.ValueList

        ' A selected list item is looked up by the cell's text. A null result stops processing.
        If ivl.SelectedItemIndex > -1 Then
            oSelMatt = ivl.GetValue(e.Cell.Text, Index)
            If oSelMatt Is Nothing Then Exit Sub

            iIDOpis = oSelMatt.ID
            ' An item id of 0 leaves oFinArtical as Nothing, and SetRow below still receives it.
            If iIDOpis <> 0 Then
                ' With FIN_SHOW_SKLADISTE_STANJE_ON_INSERT on, the article is also built with
                ' G_MP_SKLADISTE's id as the second argument.
                If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then
                    oFinArtical = New FIN_Artical(iIDOpis, G_MP_SKLADISTE.ID)
                Else
                    oFinArtical = New FIN_Artical(iIDOpis)
                End If

            End If

        ElseIf ivl.SelectedItemIndex = -1 Then
            r.Cells("OPIS").Value = e.Cell.Text
            Exit Sub
        End If
        ivl = Nothing


        ' The row is filled from the article before Recalculate_Bill runs, so the totals include
        ' the new row values. Focus then returns to the grid.
        SetRow(r, oFinArtical, False, 1.0, False)


        Recalculate_Bill()


        grdStavke.Focus()
    End Sub


#End Region


End Class
