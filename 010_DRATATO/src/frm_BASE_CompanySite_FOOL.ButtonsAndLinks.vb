' These handlers drive the partner card around the shared m_Company, m_mode and IsChanged. Edit
' moves a static view into editing, and Save stores m_Company and then reads the record back
' through frm_BASE_DB_Get action 140, which is also what Cancel uses to drop edits. Other buttons
' assign a responsible user, open CRM notes only when that module is licensed, refresh the
' contacts grid after a contact changes, and open a map, mail or web link. Town and ZIP boxes of
' both the main and the delivery address complete each other from the shared G_ZIP_view when they
' lose focus.
Partial Public Class frm_BASE_CompanySite_FOOL
    Inherits System.Windows.Forms.Form

    Private Sub btnDetail_Copy_Click(sender As Object, e As EventArgs) Handles btnDetail_Copy.Click
        Try
            Dim vCpyTxt As String = ""
            ' A failing field, such as a Nothing value hit by Trim, stops the list at that point.
            ' The dialog still opens with the lines gathered so far.
            Try
                ' The closing Trim removes the leading newline while the text is still empty, so
                ' the first line never starts blank.
                If (m_Company.CompanyName.Trim <> "") Then vCpyTxt = (vCpyTxt & vbNewLine & m_Company.CompanyName).Trim

                If (m_Company.ADDRES_STREET.Trim <> "") Then vCpyTxt = (vCpyTxt & vbNewLine & m_Company.ADDRES_STREET).Trim

                ' The postcode and town line is added when either one is filled. When only the
                ' town is present, Trim drops the leading space.
                If (m_Company.ADDRESS_CITY.Trim <> "" Or m_Company.ADDRES_POSTALCODE.Trim <> "") Then vCpyTxt = (vCpyTxt & vbNewLine & m_Company.ADDRES_POSTALCODE & " " & m_Company.ADDRESS_CITY).Trim
                ' This line is added even when HeadCompanyName is empty.
                vCpyTxt = (vCpyTxt & vbNewLine & "Matična firma: " & m_Company.HeadCompanyName).Trim
                If (m_Company.OIB.Trim <> "") Then vCpyTxt = (vCpyTxt & vbNewLine & "OIB: " & m_Company.OIB).Trim

                If (m_Company.COMPANY_MB.Trim <> "") Then vCpyTxt = (vCpyTxt & vbNewLine & "Matični broj: " & m_Company.COMPANY_MB).Trim
                If (m_Company.PHONE.Trim <> "") Then vCpyTxt = (vCpyTxt & vbNewLine & "Telefon: " & m_Company.PHONE).Trim
                If (m_Company.FAX.Trim <> "") Then vCpyTxt = (vCpyTxt & vbNewLine & "FAX: " & m_Company.FAX).Trim
                If (m_Company.ACCOUNT_NUMBER.Trim <> "") Then vCpyTxt = (vCpyTxt & vbNewLine & "IBAN: " & m_Company.ACCOUNT_NUMBER).Trim
                If (m_Company.EMAIL.Trim <> "") Then vCpyTxt = (vCpyTxt & vbNewLine & "e - Mail: " & m_Company.EMAIL).Trim
                If (m_Company.WEB.Trim <> "") Then vCpyTxt = (vCpyTxt & vbNewLine & "WEB: " & m_Company.WEB).Trim
            Catch ex As Exception

            End Try

            Dim fHelp As frm_HELP_EditTxt_ORIG = New frm_HELP_EditTxt_ORIG(vCpyTxt, True, "Detalji firme", 500, False, True, False)
            fHelp.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
            fHelp.Dispose()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub lblTitle_TabIndexChanged(sender As Object, e As EventArgs) Handles lblTitle.TabIndexChanged
        mod_GUI.SET_GUI_LABEL_FONT_SIZE(sender)
    End Sub

    ''' <summary>
    ''' One handler serves both menus and copies the text of whichever control opened the menu.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim item As ToolStripMenuItem = sender
            Dim sourceControl As ContextMenuStrip = item.Owner
            Clipboard.SetDataObject(sourceControl.SourceControl.Text, False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' Clicks in any mode other than a static view are ignored, so a new record is never
        ' switched into edit mode.
        If m_mode = G_enumFormMode.VIEW_DATA_STATIC Then SetMode(G_enumFormMode.EDIT_DATA)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try
            ' A new company has nothing to revert to, so cancel closes the form; an existing one is
            ' read again from the database (action 140, as ShowCompanyDetail does).
            If m_mode = G_enumFormMode.CREATE_NEW_RECORD Then
                Me.Close()
                Exit Sub
            End If
            Dim dlg As New frm_BASE_DB_Get
            dlg.SetAction(140, m_Company.Company_ID)
            dlg.ShowDialog()
            If dlg.isOK Then
                LoadData(dlg.ResObj)
            Else
                ' On a failed reload, the message is shown and the card keeps its current data and
                ' mode.
                MessageBox.Show(dlg.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            dlg.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' SetData runs before the insert-or-update, so the values stored come from the
            ' controls at this moment.
            SetData()
            Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
            Dim iID As Integer = DL.BASE_InsertOrUpdateCompany(m_Company)
            ' A positive ID replaces Company_ID, which gives a new partner its ID before the
            ' reload below. Otherwise the existing ID is kept.
            If iID > 0 Then m_Company.Company_ID = iID
            ' IsChanged is set before the reload, so callers such as the partner list refresh even
            ' when the reload fails.
            IsChanged = True
            Dim dlg As New frm_BASE_DB_Get
            dlg.SetAction(140, m_Company.Company_ID)
            dlg.ShowDialog()
            ' A failed reload here is silent, unlike in Cancel.
            If dlg.isOK Then LoadData(dlg.ResObj)
            dlg.Dispose()
        Catch ex As Exception
            ' Save errors pass through GetErrorMessage before they are shown.
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PonistiToolStripMenuItem.Click
        ' Unassigning works only outside static view, and only when the menu was opened on the
        ' assigned-user label.
        If m_mode = G_enumFormMode.VIEW_DATA_STATIC Then Exit Sub
        Dim owner As ContextMenuStrip = CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip)
        If owner.SourceControl.Equals(lblUserAssign) Then
            m_Company.USER_ASSIGNED_ID = 0
            lblUserAssign.Text = ""
        End If
    End Sub

    Private Sub btnListUsers_Click(sender As Object, e As EventArgs) Handles btnListUsers.Click
        Try
            Dim frms As New frm_BASE_UserList_1(True, True, False)
            If frms.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Both the label and USER_ASSIGNED_ID change only when the list returned OK with
                ' an active row.
                If Not (frms.grdItems.ActiveRow Is Nothing) Then
                    lblUserAssign.Text = CStr(GetValue(frms.grdItems.ActiveRow, "Korisnik"))
                    m_Company.USER_ASSIGNED_ID = CInt(GetValue(frms.grdItems.ActiveRow, "USR_ID"))
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnConrespondation_Click(sender As Object, e As EventArgs) Handles btnConrespondation.Click
        Try
            ' CRM actions are refused with a message when the CRM module is not licensed.
            If Not G_LicenceStruct.IS_CRM_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim n_filter As New BASE_FILTER
            n_filter.CompanyName = m_Company.CompanyName
            n_filter.CompanyID = m_Company.Company_ID
            n_filter.INDEX = -1
            Dim frmNote As New frm_CRM_List_Note(n_filter)
            frmNote.ShowDialog()
            frmNote.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnNewNote_Click(sender As Object, e As EventArgs) Handles btnNewNote.Click
        Try
            If Not G_LicenceStruct.IS_CRM_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim new_Note As New CRM_Note
            new_Note.CompanyID = m_Company.Company_ID
            new_Note.CompanyName = m_Company.CompanyName
            Dim frmNote As New frm_CRM_Note
            frmNote.SetParentNote(new_Note, 1)
            frmNote.ShowDialog()
            frmNote.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnContactAdd_Click(sender As Object, e As EventArgs) Handles btnContactAdd.Click
        Try
            Dim frm As New frm_BASE_Contact_FOOL(True)
            frm.SetMode(G_enumFormMode.CREATE_NEW_RECORD)
            frm.SetCompany(m_Company.Company_ID, m_Company.CompanyName)
            frm.ShowDialog()
            ' The contacts grid is reloaded from the database only when the contact form reports a
            ' change.
            If frm.IsChanged Then grdContacts.DataSource = New DAL_DB_BASE_MODUL(G_ConString).BASE_Contacts_GetByCompanyID(m_Company.Company_ID)
            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnContactDetail_Click(sender As Object, e As EventArgs) Handles btnContactDetail.Click
        Try
            If grdContacts.ActiveRow Is Nothing Then Exit Sub
            ' As with adding, the grid is reloaded only when ShowContactDetail returns an object.
            If ShowContactDetail(GetValue(grdContacts.ActiveRow, "ID")) IsNot Nothing Then grdContacts.DataSource = New DAL_DB_BASE_MODUL(G_ConString).BASE_Contacts_GetByCompanyID(m_Company.Company_ID)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnShowLocation_Click(sender As Object, e As EventArgs) Handles btnShowLocation.Click, btnShowLocationDelivery.Click
        Try
            Dim sStreet As String = m_Company.ADDRES_STREET
            Dim sTown As String = m_Company.ADDRESS_CITY
            ' The delivery button swaps in the delivery street and town. Both buttons share the
            ' rest of the logic.
            If sender Is btnShowLocationDelivery Then sStreet = m_Company.ADDRES_STREET_DELIVERY : sTown = m_Company.ADDRESS_CITY_DELIVERY
            Dim ADD As String = sStreet.Trim
            If sTown.Trim <> "" Then ADD = If(ADD = "", sTown.Trim, ADD & "," & sTown.Trim)
            ' Street and town are joined with commas, the country is appended, and the whole text
            ' is URL-escaped. "Ilica 1" and "Zagreb" give "?q=Ilica%201%2CZagreb%2Chrvatska". When
            ' both are empty, only the base address is opened.
            If ADD <> "" Then ADD = "?q=" & Uri.EscapeDataString(ADD & ",hrvatska")
            Process.Start(My.Settings.WebSite_Location() & ADD)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub lblMail_MouseClick(sender As Object, e As MouseEventArgs) Handles lblMail.MouseClick
        Try
            ' A mailto: link is opened only when the label holds text.
            If lblMail.Text.Trim.Length > 0 Then Call mod_Main.ExecuteFile("mailto:" + lblMail.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub lblWEB_MouseClick(sender As Object, e As MouseEventArgs) Handles lblWEB.MouseClick
        Try
            If lblWEB.Text.Trim.Length > 0 Then StartProces(lblWEB.Text.Trim)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub lblUserAssign_MouseClick(sender As Object, e As MouseEventArgs) Handles lblUserAssign.MouseClick
        Try
            ' A right click remembers the label in m_ActiveControl and opens the menu at the
            ' cursor, and any other click opens the assigned user's card.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Me.m_ActiveControl = sender
                ContextMenuStrip2.Show(CType(sender, Control), e.X, e.Y)
            Else
                ShowUserDetail(m_Company.USER_ASSIGNED_ID)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Town and ZIP fill each other from G_ZIP_view when leaving the box, as on the user card.
    ''' </summary>
    Private Sub txtTown_LostFocus(sender As Object, e As EventArgs) Handles txtTown.LostFocus, txtTown_Delivery.LostFocus
        ' Without a ZIP view the boxes are left as they are.
        If G_ZIP_view Is Nothing Then Exit Sub
        Dim bDelivery As Boolean = sender Is txtTown_Delivery
        ' The sender decides whether the main or the delivery address boxes are used, so one
        ' handler serves both.
        Dim tTown = If(bDelivery, txtTown_Delivery, txtTown), tZIP = If(bDelivery, txtZIP_Delivery, txtZIP), tState = If(bDelivery, txtState_Delivery, txtState)
        ' The filter is set on the shared view and stays set after this handler. Quotes are
        ' doubled for the filter literal.
        G_ZIP_view.RowFilter = "CityTown='" + tTown.Text.Replace("'", "''") + "'"
        ' Postcode and country are filled only for a unique town match with an empty ZIP box. A
        ' town name that appears twice in the table fills nothing.
        If G_ZIP_view.Count = 1 And tZIP.Text = "" And Not tTown.Text = "" Then
            tZIP.Text = G_ZIP_view.Item(0)("ZipCode").ToString
            tState.Text = G_ZIP_view.Item(0)("DRZ_NAZIV").ToString
        End If
    End Sub

    Private Sub txtZIP_LostFocus(sender As Object, e As EventArgs) Handles txtZIP.LostFocus, txtZIP_Delivery.LostFocus
        If G_ZIP_view Is Nothing Then Exit Sub
        Dim bDelivery As Boolean = sender Is txtZIP_Delivery
        Dim tTown = If(bDelivery, txtTown_Delivery, txtTown), tZIP = If(bDelivery, txtZIP_Delivery, txtZIP), tState = If(bDelivery, txtState_Delivery, txtState)
        G_ZIP_view.RowFilter = "ZipCode='" + tZIP.Text.Replace("'", "''") + "'"
        ' The town is filled only when it is empty and the postcode matches exactly one row. An
        ' empty ZIP box matches only rows whose code is empty.
        If G_ZIP_view.Count = 1 And tTown.Text = "" Then
            tTown.Text = G_ZIP_view.Item(0)("CityTown").ToString
            tState.Text = G_ZIP_view.Item(0)("DRZ_NAZIV").ToString
        End If
    End Sub

End Class
