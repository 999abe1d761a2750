''' <summary>
''' Group e-mail: one message (subject, text, attachments) sent through the configured SMTP server
''' to each listed recipient separately (CAMP_SendEmail). Recipients come from the caller
''' (AddContact) or, when allowed, from the contact picker. A derived form can add per-recipient
''' attachments by overriding getAttachments (m_Type tells which kind).
''' </summary>
Public Class frm_ALATI_GroupMail

    ''' <summary>
    ''' SetType stores this value, and only a derived form's getAttachments reads it; nothing in
    ''' this form uses it.
    ''' </summary>
    Protected m_Type As Integer = 0
    Protected m_dtContacts As DataTable

    Public Sub New()
        InitializeComponent()
        ' Column order matters, because AddContact fills rows by position: name, e-mail, reference
        ' number, contact ID, object ID.
        m_dtContacts = New DataTable
        m_dtContacts.Columns.Add("NAME", GetType(String))
        m_dtContacts.Columns.Add("EMAIL", GetType(String))
        m_dtContacts.Columns.Add("POZIV_NA_BROJ", GetType(String))
        m_dtContacts.Columns.Add("CONTACT_ID", GetType(Guid))
        m_dtContacts.Columns.Add("OBJECT_ID", GetType(Integer))
        grdContacts.DataSource = m_dtContacts
    End Sub

    ''' <summary>
    ''' iType: kind of per-recipient attachment a derived form adds (0 none); bCanAddContacts shows
    ''' the button that adds recipients from the contact list; sInfo is shown above the message.
    ''' </summary>
    Public Sub SetType(ByVal iType As Integer, ByVal bCanAddContacts As Boolean, ByVal sInfo As String)
        m_Type = iType
        btnAddContacts.Visible = bCanAddContacts
        lblInfo.Text = sInfo
    End Sub

    Public Sub AddContact(ByVal sName As String, ByVal gContactID As Guid, ByVal sEmail As String, Optional ByVal sPozivNaBroj As String = "", Optional ByVal iObjectID As Integer = 0)
        ' A Nothing address becomes "" and spaces are trimmed, so the empty check in SendMails
        ' also catches addresses that were only blanks.
        m_dtContacts.Rows.Add(sName, If(sEmail, "").Trim, sPozivNaBroj, gContactID, iObjectID)
        lblCount.Text = CStr(m_dtContacts.Rows.Count)
    End Sub

    ''' <summary>
    ''' Files attached to the mail for one recipient: the listed attachments.
    ''' </summary>
    Protected Overridable Function getAttachments(ByVal iOBJECT_ID As Integer, ByVal sOBJECT_NAME As String) As String()
        ' An empty list gives a zero-length array (upper bound -1), so the mail goes without
        ' attachments. This base version ignores both arguments and gives every recipient the same
        ' files.
        Dim arr(lstAttachment.Items.Count - 1) As String
        For i As Integer = 0 To lstAttachment.Items.Count - 1
            arr(i) = lstAttachment.Items(i).ToString
        Next
        Return arr
    End Function

    Private Sub btnAddContacts_Click(sender As Object, e As EventArgs) Handles btnAddContacts.Click
        Try
            Dim frm As New frm_BASE_ContactList(True, True)
            If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_ROWS IsNot Nothing Then
                For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In frm.CHOSED_ROWS
                    ' The picker supplies only name, ID and e-mail, so these recipients get an
                    ' empty reference number and object ID 0.
                    AddContact(GetStringValue(oRow, "Kontakt"), GetValue(oRow, "ID"), GetStringValue(oRow, "EMAIL"))
                Next
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRemoveContact_Click(sender As Object, e As EventArgs) Handles btnRemoveContact.Click
        If grdContacts.ActiveRow Is Nothing Then Exit Sub
        ' The row is deleted without a confirmation prompt. The grid is then rebound, and the
        ' count is read back from the table.
        grdContacts.ActiveRow.Delete(False)
        grdContacts.DataSource = m_dtContacts
        lblCount.Text = CStr(m_dtContacts.Rows.Count)
    End Sub

    Private Sub btnAddAttachment_Click(sender As Object, e As EventArgs) Handles btnAddAttachment.Click
        Using dlg As New OpenFileDialog
            dlg.Multiselect = True
            If dlg.ShowDialog() = DialogResult.OK Then
                For Each sFile As String In dlg.FileNames
                    lstAttachment.Items.Add(sFile)
                Next
            End If
        End Using
    End Sub

    Private Sub btnRemoveAttachment_Click(sender As Object, e As EventArgs) Handles btnRemoveAttachment.Click
        If lstAttachment.SelectedIndex > -1 Then lstAttachment.Items.RemoveAt(lstAttachment.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Sends to every recipient with an e-mail address; returns how many mails went out. Failures
    ''' are listed in the message shown at the end.
    ''' </summary>
    Public Function SendMails() As Integer
        Dim iSent As Integer = 0
        Dim sErrors As New System.Text.StringBuilder
        ' One sender object is reused for every recipient. The From address is the SMTP user name
        ' from the database settings.
        Dim oMail As New CAMP_SendEmail
        Dim sFrom As String = G_Postavke_DB.SMTP_USERNAME
        For Each oRow As DataRow In m_dtContacts.Rows
            Dim sEmail As String = GetStringValue(oRow, "EMAIL")
            Dim sName As String = GetStringValue(oRow, "NAME")
            ' A recipient without an address is not sent to but still counts in the total. For
            ' example, 5 rows with one blank address and one failed send read "Poslano poruka: 3
            ' od 5", followed by two error lines.
            If sEmail = "" Then
                sErrors.AppendLine(sName & ": nema e-mail adrese")
                Continue For
            End If
            ' getAttachments sits inside the Try, so a failure while building one recipient's
            ' files is recorded for that recipient and the loop moves on.
            Try
                Dim arrFiles() As String = getAttachments(CInt(oRow("OBJECT_ID")), sName)
                ' Each recipient gets a separate message that carries only their own address.
                oMail.SendEmailMessage(sFrom, New String() {sEmail}, txtSubject.Text, txtMessage.Text, arrFiles, "")
                iSent += 1
            Catch ex As Exception
                sErrors.AppendLine(sName & ": " & ex.Message)
            End Try
        Next
        Dim sMsg As String = "Poslano poruka: " & iSent & " od " & m_dtContacts.Rows.Count
        If sErrors.Length > 0 Then sMsg &= vbNewLine & sErrors.ToString
        MessageBox.Show(sMsg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return iSent
    End Function

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        ' This is checked here because SendMails is public and, with no rows, would just report "0
        ' od 0".
        If m_dtContacts.Rows.Count = 0 Then
            MessageBox.Show("Nema primatelja!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If txtSubject.Text.Trim = "" Then
            MessageBox.Show("Unesite naslov poruke!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtSubject.Focus()
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Try
            ' SendMails shows its own summary. The Finally restores the cursor even if it throws.
            SendMails()
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub grdContacts_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdContacts.InitializeLayout
        GridSettingsColors(grdContacts, True)
        ' Only the first three columns get captions and widths here; CONTACT_ID and OBJECT_ID keep
        ' the grid's defaults.
        GridSettingsColumns(grdContacts, "NAME", "Primatelj", 220, 0, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdContacts, "EMAIL", "E-mail", 220, 1, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdContacts, "POZIV_NA_BROJ", "Poziv na broj", 120, 2, Infragistics.Win.HAlign.Left, Nothing)
    End Sub
End Class
