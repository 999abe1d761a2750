''' <summary>
''' Date entry dialog: returns the chosen day (time part from the start value dropped to midnight)
''' in CHOSED_VALUE with DialogResult OK.
''' </summary>
Public Class frm_HELP_Date_ENTER

    Public CHOSED_VALUE As Date

    Public Sub New(ByVal sTitle As String, ByVal datStart As Date)
        InitializeComponent()
        Me.Text = sTitle
        lblCaption.Text = sTitle
        If datStart < dtDate.MinDate OrElse datStart > dtDate.MaxDate Then datStart = Now
        dtDate.Value = datStart
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ElseIf e.KeyCode = Keys.Enter Then
            btnChose_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnChose_Click(sender As Object, e As EventArgs) Handles btnChose.Click
        CHOSED_VALUE = dtDate.Value.Date
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
