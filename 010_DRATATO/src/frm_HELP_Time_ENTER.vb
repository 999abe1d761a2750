''' <summary>
''' Dialog for picking a time of day, returned combined with today's date. The constructor sets the
''' caption and the picker's starting value before the form is shown, and Load applies shared colour
''' settings. CHOSED_VALUE is filled only when the choose button sets DialogResult to OK; Cancel and
''' Escape leave it unchanged.
''' </summary>
Public Class frm_HELP_Time_ENTER

    Private Sub frm_DateTimeSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground
            dtpHour.BackColor = Var_Color_Mode_Edit

        Catch ex As Exception
        End Try
    End Sub

    'Shortcuts 
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else ShowPrecaci(e)
        End If
    End Sub

    Public CHOSED_VALUE As Date

    Public Sub New(ByVal sTitle As String, ByVal datStart As Date)
        InitializeComponent()
        Try
            Me.Text = sTitle

            ' A Date left at its default value equals Nothing, so the picker then starts at
            ' midnight today instead.
            If datStart.Equals(Nothing) Then
                dtpHour.Value = New Date(Now.Year, Now.Month, Now.Day, 0, 0, 0)
            Else
                dtpHour.Value = datStart
            End If

        Catch ex As Exception
        End Try
    End Sub

    Public Sub ClearAllTextBoxes()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnChose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChose.Click
        ' The picker's date and seconds are dropped: a picker showing 14:37:52 on any day yields
        ' today at 14:37:00.
        CHOSED_VALUE = New Date(Now.Year, Now.Month, Now.Day, dtpHour.Value.Hour, dtpHour.Value.Minute, 0)
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
