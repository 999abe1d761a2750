''' <summary>
''' Shows a progress dialog with a caption, a description, a "current / total" label and a
''' percentage bar. The caller builds it with a starting bar value and the total. As work advances,
''' the caller calls SetProgres, optionally replacing the stored total. Cancel, and a close message
''' on a modal dialog, set DialogResult to Cancel. Escape closes the form, and any other key goes to
''' ShowPrecaci.
''' </summary>
Public Class frm_HELP_PROGRES
    Public CHOSED_VALUE As Double
    Dim bIsDecimal As Boolean
    Dim m_Total As Integer

    Private Sub frm_DateTimeSelect_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub
    Public Sub New(ByVal sCaptation As String, ByVal sOpis As String, _
                   ByVal dImput As Double, ByVal dTotal As Integer, Optional bCenter As Boolean = False)

        InitializeComponent()

        Try
            Me.Text = sCaptation

            Me.lblOpis.Text = sOpis
            If bCenter = True Then
                Me.lblOpis.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
            Else
                Me.lblOpis.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            End If

            m_Total = dTotal

            ' dImput is used directly as the bar's starting percentage, while the label always
            ' starts at 0.
            Me.proBackupDatabase.Value = CInt(dImput)
            Me.lblPercent.Text = "0 / " & dTotal.ToString

        Catch ex As Exception
        End Try
    End Sub
    Public Sub SetProgres(ByVal dCurrent As Integer, Optional iTotal As Integer = 0)
        Try
            If Me.IsDisposed = True Then Exit Sub
            ' A total of 0 or less keeps the total from the constructor or from an earlier call.
            If iTotal > 0 Then
                m_Total = iTotal
            End If
            Dim sLabel As String = dCurrent.ToString & " / " & m_Total.ToString
            Me.lblPercent.Text = sLabel
            ' The Double division is rounded by CInt: 25 of 200 gives 12.5, which rounds to 12. A
            ' total of zero gives a non-finite value, so CInt throws and the catch leaves the bar
            ' unchanged after the label has already been updated.
            Me.proBackupDatabase.Value = CInt((dCurrent / m_Total) * 100)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A worker done before this dialog is the active window closes it all the same: Mono drops a Close (WM_CLOSE)
    ''' while another modal window is still the active one, so the dialog ends as its Cancel does.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = &H10 AndAlso Me.Modal Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' On a modal dialog, setting DialogResult closes it and returns Cancel to the caller.
    ''' </summary>
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
