''' <summary>
''' Touch keyboard for text: SetData(text, max length, caption); OK leaves the text in
''' keyboard_string.
''' </summary>
Public Class frm_Insert_Touch_keyboard_full
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays empty unless Accept runs, so a cancelled keyboard hands back nothing.
    ''' </summary>
    Public keyboard_string As String = ""
    Friend WithEvents lblCaption As Label
    Friend WithEvents txtValue As TextBox

    Public Sub New()
        Font = New Font("Tahoma", 14.0!)
        lblCaption = New Label With {.Name = "lblCaption", .Location = New Point(8, 8), .Size = New Size(700, 28)}
        txtValue = New TextBox With {.Name = "txtValue", .Location = New Point(8, 38), .Size = New Size(700, 32)}
        Controls.AddRange(New Control() {lblCaption, txtValue})
        ' Each character is a key; key c of row r sits at x = 8 + c*58, y = 78 + r*54, e.g. W at
        ' 66, 132.
        Dim rows() As String = {"1234567890", "QWERTZUIOPŠĐ", "ASDFGHJKLČĆŽ", "YXCVBNM,.-"}
        For r = 0 To rows.Length - 1
            For c = 0 To rows(r).Length - 1
                AddKey(rows(r)(c).ToString, 8 + c * 58, 78 + r * 54, 54)
            Next
        Next
        ' The fifth row at y = 294 holds space, backspace and OK.
        AddKey(" ", 8, 78 + 4 * 54, 340)
        AddKey("<", 352, 78 + 4 * 54, 112)
        AddKey("OK", 468, 78 + 4 * 54, 112)
        ' A height of 78 + 270 + 6 = 354 fits the five rows.
        ClientSize = New Size(716, 78 + 5 * 54 + 6)
        StartPosition = FormStartPosition.CenterParent
        ' Lets the form's KeyDown see Escape and Enter before the focused control.
        KeyPreview = True
    End Sub

    Private Sub AddKey(sKey As String, x As Integer, y As Integer, w As Integer)
        ' Tag keeps the key's text; the space key only shows SPACE.
        Dim btn As New Button With {.Text = If(sKey = " ", "SPACE", sKey), .Tag = sKey, .Location = New Point(x, y), .Size = New Size(w, 50)}
        AddHandler btn.Click, AddressOf Key_Click
        Controls.Add(btn)
    End Sub

    Public Sub SetData(sText As String, iMaxChars As Integer, oCaption As Object)
        txtValue.Text = sText
        ' Zero or less keeps the box's current limit.
        If iMaxChars > 0 Then txtValue.MaxLength = iMaxChars
        lblCaption.Text = If(oCaption Is Nothing, "", CStr(oCaption))
        Text = lblCaption.Text
    End Sub

    Private Sub Key_Click(sender As Object, e As EventArgs)
        Dim sKey As String = CStr(CType(sender, Button).Tag)
        If sKey = "OK" Then
            Accept()
        ElseIf sKey = "<" Then
            If txtValue.Text.Length > 0 Then txtValue.Text = txtValue.Text.Substring(0, txtValue.Text.Length - 1)
        ElseIf txtValue.Text.Length < txtValue.MaxLength Then
            txtValue.Text &= If(Control.IsKeyLocked(Keys.CapsLock), sKey, sKey.ToLower)
        End If
    End Sub

    Private Sub Accept()
        keyboard_string = txtValue.Text
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Closing without a result gives Cancel to ShowDialog; Enter accepts.
        If e.KeyCode = Keys.Escape Then Close()
        If e.KeyCode = Keys.Enter Then Accept()
    End Sub

End Class
