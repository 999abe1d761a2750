''' <summary>
''' Touch number pad: SetData(value, caption, allow negative, whole numbers only); OK leaves the
''' number in keyboard_Value and its text in keyboard_string.
''' </summary>
Public Class frm_Insert_Touch_keyboard_number
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only by Accept; stays 0 after Cancel.
    ''' </summary>
    Public keyboard_Value As Decimal = 0
    Public keyboard_string As String = ""
    Private m_AllowNegative As Boolean
    Private m_IntegerOnly As Boolean
    Friend WithEvents lblCaption As Label
    Friend WithEvents txtValue As TextBox

    Public Sub New()
        Font = New Font("Tahoma", 16.0!)
        lblCaption = New Label With {.Name = "lblCaption", .Location = New Point(8, 8), .Size = New Size(304, 30)}
        txtValue = New TextBox With {.Name = "txtValue", .Location = New Point(8, 40), .Size = New Size(304, 34), .TextAlign = HorizontalAlignment.Right}
        Controls.AddRange(New Control() {lblCaption, txtValue})
        ' Three keys per row in this order, giving five rows of the pad.
        Dim keys() As String = {"7", "8", "9", "4", "5", "6", "1", "2", "3", "-", "0", ",", "C", "<", "OK"}
        For i = 0 To keys.Length - 1
            ' Key i sits in column i Mod 3 and row i \ 3, e.g. 0 (i = 10) at x 110, y 268.
            Dim btn As New Button With {.Name = "btnKey" & i, .Text = keys(i), .Tag = keys(i), .Location = New Point(8 + (i Mod 3) * 102, 82 + (i \ 3) * 62), .Size = New Size(98, 58)}
            AddHandler btn.Click, AddressOf Key_Click
            Controls.Add(btn)
        Next
        ' A height of 82 + 310 + 6 = 398 fits the five rows.
        ClientSize = New Size(320, 82 + 5 * 62 + 6)
        StartPosition = FormStartPosition.CenterParent
        KeyPreview = True
    End Sub

    Public Sub SetData(oValue As Object, sCaption As String, bAllowNegative As Boolean, bIntegerOnly As Boolean)
        m_AllowNegative = bAllowNegative
        m_IntegerOnly = bIntegerOnly
        lblCaption.Text = sCaption
        Text = sCaption
        ' Null and DBNull start empty; CStr writes any other value in the current culture.
        txtValue.Text = If(oValue Is Nothing OrElse oValue Is DBNull.Value, "", CStr(oValue))
    End Sub

    Private Sub Key_Click(sender As Object, e As EventArgs)
        Dim sKey As String = CStr(CType(sender, Button).Tag)
        Select Case sKey
            Case "C" : txtValue.Text = ""
            Case "<" : If txtValue.Text.Length > 0 Then txtValue.Text = txtValue.Text.Substring(0, txtValue.Text.Length - 1)
            ' Toggles a leading minus; ignored when negatives are not allowed.
            Case "-" : If m_AllowNegative Then txtValue.Text = If(txtValue.Text.StartsWith("-"), txtValue.Text.Substring(1), "-" & txtValue.Text)
            ' One comma at most, and none for whole numbers.
            Case "," : If Not m_IntegerOnly AndAlso Not txtValue.Text.Contains(",") Then txtValue.Text &= ","
            Case "OK" : Accept()
            Case Else : txtValue.Text &= sKey
        End Select
    End Sub

    Private Sub Accept()
        Dim dValue As Decimal
        ' Dots become commas so 12.5 reads as 12,5 under the hr-HR culture below, where a dot
        ' would group thousands.
        Dim sText As String = txtValue.Text.Trim.Replace(".", ",")
        If sText = "" Then sText = "0"
        ' Also refuses a negative number typed straight into the box when negatives are not
        ' allowed; the dialog then stays open.
        If Not Decimal.TryParse(sText, Globalization.NumberStyles.Number, New Globalization.CultureInfo("hr-HR"), dValue) OrElse (dValue < 0 And Not m_AllowNegative) Then
            MessageBox.Show("Neispravan broj!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Cuts the fraction toward zero, e.g. 3,7 gives 3, while keyboard_string keeps 3,7.
        If m_IntegerOnly Then dValue = Math.Truncate(dValue)
        keyboard_Value = dValue
        keyboard_string = sText
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes with Cancel; Enter runs the same check as OK.
        If e.KeyCode = Keys.Escape Then Close()
        If e.KeyCode = Keys.Enter Then Accept()
    End Sub

End Class
