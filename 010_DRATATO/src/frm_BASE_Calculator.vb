''' <summary>
''' A calculator window built around UltraCalculator1 that is kept alive between uses: when shown
''' non-modally, a user close only hides it. On load it clears the calculator and gives it focus, so
''' keys typed there reach the two key handlers. Those handlers turn operator characters and C/E
''' into button presses, Enter into "=", and Escape into a DialogResult. F10 stores the current
''' value in calculator memory and copies it to the clipboard.
''' </summary>
Public Class frm_BASE_Calculator

    Private Sub frm_BASE_Calculator_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.Modal Then Exit Sub ' shown as a dialog (each caller disposes it after): Mono leaves the owner disabled after a hidden dialog
        ' Other close reasons, such as application exit or system shutdown, are not cancelled, so
        ' the form can still close for real.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub frm_BASE_Calculator_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F10 Then
            Try
                Me.UltraCalculator1.MemoryStore()
                ' Every period becomes a comma, so a stored "12.5" is copied as "12,5".
                Clipboard.SetText(Me.UltraCalculator1.MemoryValue.Replace(".", ","))
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub frm_BASE_Calculator_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Me.UltraCalculator1.Appearance.BackColor = Var_Color_PanelBackground

            ' Focus must be on the calculator so typed keys reach its KeyPress and KeyDown
            ' handlers.
            Me.UltraCalculator1.Select()
            Me.UltraCalculator1.Focus()
            Me.UltraCalculator1.PushButton("CE") 'ako ne stoji CE ne radi rezultat while..
            Me.UltraCalculator1.PushButton("C")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UltraCalculator1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UltraCalculator1.KeyPress
        Try
            ' ToUpper lets lowercase "c" and "e" work too; "C" clears everything, while "E" clears
            ' only the current entry.
            Select Case Char.ToUpper(e.KeyChar)
                Case Convert.ToChar("*")
                    Me.UltraCalculator1.PushButton("*")
                    e.Handled = True
                Case Convert.ToChar("+")
                    Me.UltraCalculator1.PushButton("+")
                    e.Handled = True
                Case Convert.ToChar("-")
                    Me.UltraCalculator1.PushButton("-")
                    e.Handled = True
                Case Convert.ToChar("/")
                    Me.UltraCalculator1.PushButton("/")
                    e.Handled = True
                Case Convert.ToChar("C")
                    Me.UltraCalculator1.PushButton("C")
                    e.Handled = True
                Case Convert.ToChar("E")
                    Me.UltraCalculator1.PushButton("CE")
                    e.Handled = True
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UltraCalculator1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UltraCalculator1.KeyDown
        Try
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.Enter
                    Me.UltraCalculator1.PushButton("=")
                    e.Handled = True
                Case System.Windows.Forms.Keys.Escape
                    ' For a modal dialog, setting DialogResult closes it; a non-modal form stays
                    ' open.
                    Me.DialogResult = DialogResult.OK
            End Select
        Catch ex As Exception

        End Try
    End Sub

End Class
