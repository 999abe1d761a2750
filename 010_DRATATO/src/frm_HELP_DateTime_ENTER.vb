''' <summary>
''' Dialog for picking a date and a time of day, with both pickers starting at the constructor's
''' value. The choose button joins the date picker's day with the time picker's hour and minute into
''' CHOSED_VALUE and returns OK, so callers should read it only after an OK result.
''' </summary>
Public Class frm_HELP_DateTime_ENTER

    ''' <summary>
    ''' Keeps its default DateTime unless the choose button sets it.
    ''' </summary>
    Public CHOSED_VALUE As DateTime

#Region "DatumVrijeme"

    Private Sub frm_DateTimeSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Colour errors are swallowed so the dialog still opens.
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            BackColor = Var_Color_FormBackground
            dtReminder.BackColor = Var_Color_Mode_Edit
            dtpHour.BackColor = Var_Color_Mode_Edit
        Catch ex As Exception

        End Try
    End Sub
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form without setting CHOSED_VALUE.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
        ShowPrecaci(e)
    End Sub
    Sub New(ByVal sTitle As String, ByVal datStart As DateTime)

        InitializeComponent()
        Try
            Me.Text = sTitle

            ' A value outside a picker's allowed range throws, and the empty Catch leaves the
            ' pickers as the designer set them.
            Me.dtpHour.Value = datStart
            Me.dtReminder.Value = datStart

        Catch ex As Exception

        End Try
    End Sub


    Sub ClearAllTextBoxes()

        ' Resets only the date picker; the time picker keeps its value.
        dtReminder.Value = Now
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub btnChose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChose.Click

        ' Seconds are always zero, so 14:37:52 on the time picker yields 14:37:00 on the chosen
        ' day.
        CHOSED_VALUE = New DateTime(dtReminder.Value.Year, dtReminder.Value.Month, dtReminder.Value.Day, dtpHour.Value.Hour, dtpHour.Value.Minute, 0)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

#End Region 'DatumVrijeme


End Class
