''' <summary>
''' Group SMS: one text sent to each chosen contact's valid mobile number through the SMS service
''' of the licence server (the same call a contact card's SMS uses). The result shows how many
''' messages the service took.
''' </summary>
Public Class frm_ALATI_GroupSMS

    Private m_dtItems As DataTable

    Public Sub New()
        InitializeComponent()
        m_dtItems = New DataTable
        ' Column order matters for the positional Rows.Add in AddRecipient.
        m_dtItems.Columns.Add("NAME", GetType(String))
        m_dtItems.Columns.Add("MOBILE", GetType(String))
        m_dtItems.Columns.Add("CONTACT_ID", GetType(Guid))
        grdItems.DataSource = m_dtItems
    End Sub

    ''' <summary>
    ''' Adds a recipient when the number holds a valid mobile; returns whether it was added.
    ''' </summary>
    Public Function AddRecipient(ByVal sName As String, ByVal sMobile As String, ByVal gContactID As Guid) As Boolean
        ' A Nothing number is passed as an empty string. GetValidMobiles returns the valid numbers
        ' as Hashtable keys, and when no key comes back the contact is refused.
        Dim ht As Hashtable = GetValidMobiles(If(sMobile, ""))
        If ht.Count = 0 Then Return False
        ' Only one number per contact is kept, even when several are valid. Which one is kept
        ' follows the Hashtable's enumeration order, not the order in the text.
        m_dtItems.Rows.Add(sName, CStr(ht.Keys.Cast(Of Object)().First()), gContactID)
        grdItems.DataSource = m_dtItems
        lblCount.Text = CStr(m_dtItems.Rows.Count)
        Return True
    End Function

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Try
            Dim frm As New frm_BASE_ContactList(True, True)
            If frm.ShowDialog() = DialogResult.OK AndAlso frm.CHOSED_ROWS IsNot Nothing Then
                ' Refused contacts are collected so they are reported in one message after the
                ' loop instead of one box each.
                Dim sSkipped As String = ""
                For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In frm.CHOSED_ROWS
                    If Not AddRecipient(GetStringValue(oRow, "Kontakt"), GetStringValue(oRow, "PHONE_MOBILE"), GetValue(oRow, "ID")) Then
                        sSkipped &= vbNewLine & GetStringValue(oRow, "Kontakt")
                    End If
                Next
                If sSkipped <> "" Then MessageBox.Show("Bez valjanog broja mobitela:" & sSkipped, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        grdItems.ActiveRow.Delete(False)
        grdItems.DataSource = m_dtItems
        lblCount.Text = CStr(m_dtItems.Rows.Count)
    End Sub

    ''' <summary>
    ''' Sends sText to every recipient; returns how many the service accepted (answer 777).
    ''' </summary>
    Public Function SendAll(ByVal sText As String) As Integer
        Dim iSent As Integer = 0
        ' One service client serves all rows; each recipient is a separate call.
        Dim oService As New org.telravo.www.TelravoLic
        For Each oRow As DataRow In m_dtItems.Rows
            ' The contact ID is sent as text. The description is the trimmed name with " - GRUPA"
            ' appended, e.g. a name "Firma " gives "Firma - GRUPA".
            Dim result As org.telravo.www.Struct_Result = oService.Telravo_SMS_Insert(G_Postavke_DB.COMPANY.OIB, G_Postavke_DB.SMS_PASSWORD,
                mod_Licenca.var_licence_structure.serial_number, CStr(oRow("MOBILE")), sText, Mod_SMS.SMS_SERVICE.TelravoSMS, 0,
                oRow("CONTACT_ID").ToString, G_Postavke_LOCAL.SMS_POSL_PROSTOR, CStr(oRow("NAME")).Trim & " - GRUPA")
            ' Any other answer only leaves the count lower, and its reason is not kept. An
            ' exception from the service ends the loop with the earlier messages already sent.
            ' btnSend_Click then shows the error without a count.
            If result.INFO_VALID = 777 Then iSent += 1
        Next
        Return iSent
    End Function

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        If m_dtItems.Rows.Count = 0 Then
            MessageBox.Show("Nema primatelja!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If txtMessage.Text.Trim = "" Then
            MessageBox.Show("Unesite poruku!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' This is checked before sending, so SendAll is never reached without an SMS password.
        If G_Postavke_DB.SMS_PASSWORD = "" Then
            MessageBox.Show("Nije postavljena šifra SMS-a", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Try
            Cursor = Cursors.WaitCursor
            ' The text is trimmed before sending, while lblChars counts the untrimmed text, so the
            ' shown length can be higher than what goes out.
            Dim iSent As Integer = SendAll(txtMessage.Text.Trim)
            MessageBox.Show("Poslano poruka: " & iSent & " od " & m_dtItems.Rows.Count, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub txtMessage_TextChanged(sender As Object, e As EventArgs) Handles txtMessage.TextChanged
        lblChars.Text = txtMessage.Text.Length & " znakova"
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        GridSettingsColors(grdItems, True)
        GridSettingsColumns(grdItems, "NAME", "Primatelj", 250, 0, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "MOBILE", "Mobitel", 150, 1, Infragistics.Win.HAlign.Left, Nothing)
    End Sub
End Class
