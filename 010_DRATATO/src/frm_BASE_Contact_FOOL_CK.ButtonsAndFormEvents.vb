' Handles the buttons, context-menu items and form events of a contact form, all working on the
' shared m_Contact object and on m_mode, which decides whether editing and closing are allowed.
' Pickers for the assigned user, camera, image file and company write their result both into
' m_Contact and into the matching label or picture box, so the screen and the object stay in step
' until saving. Saving runs ValidateFields, then SetData, then Insert or Update by mode, sets
' IsChanged and reloads through RefreshData before an optional close. The CRM note buttons check
' the CRM licence flag first and pass the contact's name, ID and company to the note forms, while
' closing asks for confirmation in every mode except static view.
Partial Public Class frm_BASE_Contact_FOOL_CK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public and set to True only after Insert or Update returns without error in btnSave_Click;
    ''' nothing here resets it, so one successful save keeps it True for the life of the form.
    ''' </summary>
    Public IsChanged As Boolean = False
    Dim m_ListBussID As New List(Of Integer)
    ''' <summary>
    ''' Set from the constructor; when True, btnSave_Click closes the form after every successful
    ''' save, whether the record was inserted or updated.
    ''' </summary>
    Dim m_CLOSE_AVTER_INSERT As Boolean = False

    Private Sub btnImageDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImageDelete.Click
        If Not Windows.Forms.MessageBox.Show("Jeste li sigurni da želite brisati sliku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then Exit Sub

        ' Only the placeholder is displayed; m_Contact.Image becomes Nothing rather than the
        ' placeholder's bytes, so the placeholder never becomes contact data.
        Me.PictureBoxMAIN.Image = My.Resources.NO_IMAGE

        m_Contact.Image = Nothing
    End Sub

    Private Sub btnGroupList_Click(sender As Object, e As EventArgs) Handles btnGroupList.Click
        Try
            ' Only the contact ID is passed; the form is disposed explicitly because a form shown
            ' with ShowDialog is not disposed when it closes.
            Dim frmGroup As New frm_BASE_ContactGrupe(m_Contact.Contact_ID)
            frmGroup.ShowDialog()
            frmGroup.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnConrespondation_Click(sender As Object, e As EventArgs) Handles btnConrespondation.Click
        Try
            ' Without the CRM licence flag the button only informs the user and opens nothing.
            If Not G_LicenceStruct.IS_CRM_Registered Then

                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim n_filter As New BASE_FILTER
            ' The name is first name, a space, then family name, so an empty first name leaves a
            ' leading space.
            n_filter.ContactName = m_Contact.FIRST_NAME & " " & m_Contact.FamilyName
            n_filter.ContactID = m_Contact.Contact_ID
            n_filter.CompanyName = m_Contact.CompanyName
            n_filter.CompanyID = m_Contact.CompanyID
            n_filter.INDEX = -1

            Dim frmNote As New frm_CRM_List_Note(n_filter)
            frmNote.ShowDialog()
            frmNote.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnNewNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewNote.Click
        Try
            If Not G_LicenceStruct.IS_CRM_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Same licence check as the correspondence list, then a new note is prefilled with the
            ' contact's and company's IDs and names before the note form gets it.
            Dim new_Note As New CRM_Note

            new_Note.ContactID = m_Contact.Contact_ID
            new_Note.ContactName = m_Contact.FIRST_NAME & " " & m_Contact.FamilyName
            new_Note.CompanyID = m_Contact.CompanyID
            new_Note.CompanyName = m_Contact.CompanyName
            Dim frmNote As New frm_CRM_Note
            frmNote.SetParentNote(new_Note, 1)
            frmNote.ShowDialog()
            frmNote.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnListUsers_Click(sender As Object, e As EventArgs) Handles btnListUsers.Click
        Try
            Dim frms As New frm_BASE_UserList_1(True, True, False)

            If frms.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' An OK result with no active row changes nothing; otherwise the Korisnik column
                ' feeds both the stored name and the label, and USR_ID feeds the stored ID.
                If Not (frms.grdItems.ActiveRow Is Nothing) Then
                    m_Contact.USER_ASSIGNED = CStr(GetValue(frms.grdItems.ActiveRow, "Korisnik"))
                    lblUserAssign.Text = CStr(GetValue(frms.grdItems.ActiveRow, "Korisnik"))
                    m_Contact.USER_ASSIGNED_ID = CInt(GetValue(frms.grdItems.ActiveRow, "USR_ID"))
                End If
            End If
            frms.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub lblUserAssign_MouseClick(sender As Object, e As MouseEventArgs)
        Try
            ' A right click stores the clicked label in m_ActiveControl and opens the menu at the
            ' click point relative to that label; any other button shows details for the stored
            ' user ID.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Me.m_ActiveControl = sender

                ContextMenuStrip1.Show(CType(sender, Control), e.X, e.Y)

            Else
                ShowUserDetail(m_Contact.USER_ASSIGNED_ID)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PonistiToolStripMenuItem.Click
        ' When m_mode equals 2 nothing is cleared; otherwise the owner strip's SourceControl tells
        ' which label was right-clicked, and any source other than the user and company labels
        ' does nothing.
        If Me.m_mode = 2 Then Exit Sub

        Dim clickedItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        Dim owner As ContextMenuStrip = CType(clickedItem.Owner, ContextMenuStrip)

        If owner.SourceControl.Equals(lblUserAssign) Then
            ' Zero means no user or no company here; btnDeleteComp_Click uses the same value, and
            ' btnCompanyDetail_Click opens details only for IDs above zero.
            m_Contact.USER_ASSIGNED_ID = 0
            lblUserAssign.Text = ""
        ElseIf owner.SourceControl.Equals(lblCompany) Then
            m_Contact.CompanyID = 0
            lblCompany.Text = ""
        End If
    End Sub

    Private Sub btnImageCapture_Click(sender As Object, e As EventArgs) Handles btnImageCapture.Click
        Try
            Dim frm As New frm_BASE_CAMERA_Capture

            Dim rez = frm.ShowDialog()

            If rez = Windows.Forms.DialogResult.OK And Not frm.m_iMAGE Is Nothing Then
                Me.PictureBoxMAIN.Image = frm.m_iMAGE

                ' The image is re-encoded from the picture box as JPEG into a memory stream, so
                ' m_Contact.Image holds JPEG bytes whatever the camera form produced.
                Dim ms As New IO.MemoryStream

                Me.PictureBoxMAIN.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
                m_Contact.Image = ms.ToArray


            End If

            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub New(Optional ByVal bCloseAfterInsert As Boolean = False)
        InitializeComponent()
        m_CLOSE_AVTER_INSERT = bCloseAfterInsert
    End Sub

    Private Sub KopirajToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem2.Click

    End Sub

    Private Sub txtFAX_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub lblTitle_TextChanged(sender As Object, e As EventArgs) Handles lblTitle.TextChanged
        SET_GUI_LABEL_FONT_SIZE(sender)
    End Sub

    Private Sub btnDetail_Copy_Click(sender As Object, e As EventArgs) Handles btnDetail_Copy.Click
        Dim sClipText As String = ""

        Try
            ' Each step appends a line and trims the whole text, so the leading line break before
            ' the name disappears. Empty or whitespace-only fields are skipped, and ZIP and town
            ' share one line if either is filled. Example: a contact with only a name and a mobile
            ' number gives two lines.
            sClipText = (sClipText & vbCrLf & m_Contact.FIRST_NAME & " " & m_Contact.FamilyName).Trim
            If m_Contact.CompanyName.Trim <> "" Then sClipText = (sClipText & vbCrLf & "Firma: " & m_Contact.CompanyName).Trim
            If m_Contact.PersonRole.Trim <> "" Then sClipText = (sClipText & vbCrLf & "Pozicija: " & m_Contact.PersonRole).Trim
            If m_Contact.Town.Trim <> "" Or m_Contact.ZIP.Trim <> "" Then sClipText = (sClipText & vbCrLf & m_Contact.ZIP & " " & m_Contact.Town).Trim
            If m_Contact.OIB.Trim <> "" Then sClipText = (sClipText & vbCrLf & "OIB: " & m_Contact.OIB).Trim
            If m_Contact.PhoneMobile.Trim <> "" Then sClipText = (sClipText & vbCrLf & "Broj mobitela: " & m_Contact.PhoneMobile).Trim
            If m_Contact.PhoneWork.Trim <> "" Then sClipText = (sClipText & vbCrLf & "Telefon - posao: " & m_Contact.PhoneWork).Trim
            If m_Contact.PhoneHome.Trim <> "" Then sClipText = (sClipText & vbCrLf & "Telefon - kućni: " & m_Contact.PhoneHome).Trim
            If m_Contact.Email.Trim <> "" Then sClipText = (sClipText & vbCrLf & "e - Mail 1: " & m_Contact.Email).Trim
            If m_Contact.EmailAlternative.Trim <> "" Then sClipText = (sClipText & vbCrLf & "e - Mail 2: " & m_Contact.EmailAlternative).Trim
        Catch ex As Exception

        End Try

        ' The text goes to the edit-text dialog; this handler itself never writes to the
        ' clipboard.
        Dim frmglb As New frm_HELP_EditTxt_ORIG(sClipText, True, "Detalji kontakta", 500, False, True, False)
        frmglb.ShowDialog()
        frmglb.Dispose()
    End Sub

    Private Sub frm_BASE_Contact_FOOL_CK_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Colours are copied from the shared Var_Color_ values once at load, so later changes to
        ' those values do not reach a form that is already open.
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground
        lblTitle.BackColor = Var_Color_TitleBackground
        lblTitle.ForeColor = Var_Color_FontColor
        SET_GUI_LABEL_LINK(lblMail, False)
        SET_GUI_LABEL_LINK(lblMail2, False)
    End Sub

    Private Sub frm_BASE_Contact_FOOL_CK_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Static view closes without asking; every other mode asks, and any answer but OK sets
        ' e.Cancel so the form stays open. Escape, btnClose and Cancel on a new record all pass
        ' through this check.
        If m_mode = G_enumFormMode.VIEW_DATA_STATIC Then
            'ok
        ElseIf Not (MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes through Close and so through the FormClosing confirmation; all other keys
        ' go to ShowPrecaci.
        If (e.KeyCode = Keys.Escape) Then
            Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub

    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click
        Try
            Dim item As ToolStripMenuItem = sender
            Dim sourceControl As ContextMenuStrip = item.Owner
            ' SourceControl is the control the menu was opened on, so its Text is copied; False
            ' means the text is not kept on the clipboard after the application exits. Errors are
            ' ignored silently.
            Clipboard.SetDataObject(sourceControl.SourceControl.Text, False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try
            ' A new contact has nothing to revert to, so cancel closes the form; an existing one is
            ' reloaded from the database.
            If m_mode = G_enumFormMode.CREATE_NEW_RECORD Then
                Me.Close()
            Else
                RefreshData()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' Editing is entered only from static view; in any other mode the click does nothing.
        If m_mode = G_enumFormMode.VIEW_DATA_STATIC Then SetMode(G_enumFormMode.EDIT_DATA)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' A failed validation exits before SetData and before any Insert or Update, so m_mode
            ' still picks the operation only after the fields have been copied.
            If Not ValidateFields() Then Exit Sub
            SetData()
            If m_mode = G_enumFormMode.CREATE_NEW_RECORD Then
                m_Contact.Insert()
            Else
                m_Contact.Update()
            End If
            IsChanged = True
            ' RefreshData reloads the saved contact in view mode, so closing after an insert asks
            ' nothing.
            RefreshData()
            ' The close comes after the reload, for inserts and updates alike.
            If m_CLOSE_AVTER_INSERT Then Me.Close()
        Catch ex As Exception
            ' Errors from validation, SetData, saving or reloading all end here through
            ' GetErrorMessage; IsChanged stays unchanged if Insert or Update throws.
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnImageADD_Click(sender As Object, e As EventArgs) Handles btnImageADD.Click
        Try
            If OpenFileDialog_Image.ShowDialog = DialogResult.OK Then
                ' The picture box and m_Contact.Image are filled from the same file in two
                ' separate reads; if the first read throws, neither is changed.
                PictureBoxMAIN.Image = Image.FromFile(OpenFileDialog_Image.FileName)
                m_Contact.Image = ConvertImageFiletoBytes(OpenFileDialog_Image.FileName)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub cmbTown_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTown.Leave
        If G_ZIP_view Is Nothing Then Exit Sub
        ' Single quotes are doubled so the filter expression stays valid, e.g. O'X becomes 'O''X'.
        ' ZIP and state are filled only on exactly one match, an empty ZIP box and a typed town,
        ' so an existing ZIP is never overwritten. The filter stays set on the shared G_ZIP_view
        ' afterwards.
        G_ZIP_view.RowFilter = "CityTown='" + Convert.ToString(cmbTown.Value).Replace("'", "''") + "'"
        If G_ZIP_view.Count = 1 And cmbZIP.Text = "" And Not cmbTown.Text = "" Then
            cmbZIP.Value = G_ZIP_view.Item(0)("ZipCode").ToString
            cmbState.Value = G_ZIP_view.Item(0)("DRZ_NAZIV").ToString
        End If
    End Sub

    Private Sub cmbZIP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbZIP.Leave
        If G_ZIP_view Is Nothing Then Exit Sub
        ' Mirrors cmbTown_Leave keyed on ZIP: town and state are filled only on exactly one match
        ' while the town box is empty.
        G_ZIP_view.RowFilter = "ZipCode='" + Convert.ToString(cmbZIP.Value).Replace("'", "''") + "'"
        If G_ZIP_view.Count = 1 And cmbTown.Text = "" Then
            cmbTown.Value = G_ZIP_view.Item(0)("CityTown").ToString
            cmbState.Value = G_ZIP_view.Item(0)("DRZ_NAZIV").ToString
        End If
    End Sub

    Private Sub btnCompanyDetail_Click(sender As Object, e As EventArgs) Handles btnCompanyDetail.Click
        Try
            ' An ID of zero or less means no company, so the click does nothing.
            If m_Contact.CompanyID > 0 Then Call ShowCompanyDetail(m_Contact.CompanyID)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnDeleteComp_Click(sender As Object, e As EventArgs) Handles btnDeleteCompany.Click
        ' The company delete button is hidden and the list button shown, so only one of the two is
        ' offered at a time.
        m_Contact.CompanyName = ""
        m_Contact.CompanyID = 0
        Me.lblCompany.Text = ""
        Me.btnDeleteCompany.Visible = False
        Me.btnListComp.Visible = True
    End Sub

    Private Sub btnShowLocation_Click(sender As Object, e As EventArgs) Handles btnShowLocation.Click
        Try
            ' Street and town are joined with a comma, the country name is appended, and the
            ' result is URL-escaped into a q parameter after the WebSite_Location base address.
            ' Example: Ilica 1 and Zagreb give ?q= plus the escaped text Ilica 1,Zagreb,hrvatska.
            ' With neither field filled, the base address opens alone.
            Dim sConId As String = My.Settings.WebSite_Location()
            Dim ADD As String = ""
            If Me.txtStreet.Text.Trim <> "" Then
                ADD = Me.txtStreet.Text.Trim
                If Me.cmbTown.Text.Trim <> "" Then ADD = ADD & "," & Me.cmbTown.Text.Trim
            Else
                If Me.cmbTown.Text.Trim <> "" Then ADD = Me.cmbTown.Text.Trim
            End If
            If ADD <> "" Then ADD = "?q=" & Uri.EscapeDataString(ADD & ",hrvatska")
            Process.Start(sConId & ADD)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
