''' <summary>
''' Number entry dialog: returns the number typed in CHOSED_VALUE with DialogResult OK. bDecimal
''' lets a fraction in (otherwise whole numbers only), iDecimals is the number of decimal places
''' shown; bScale asks for the weight from a scale, which this build has no device for, so the
''' value is typed in.
''' </summary>
Public Class frm_HELP_NUMERIC_orig

    Public CHOSED_VALUE As Double

    Public Sub New(ByVal sCaption As String, Optional ByVal dValue As Double = 0, Optional ByVal bDecimal As Boolean = True,
                   Optional ByVal iDecimals As Integer = 2, Optional ByVal bScale As Boolean = False)
        InitializeComponent()
        Me.Text = sCaption
        lblCaption.Text = sCaption
        numValue.DecimalPlaces = If(bDecimal, Math.Max(0, iDecimals), 0)
        numValue.Increment = If(bDecimal, 0.01D, 1D)
        numValue.Value = CDec(dValue)
    End Sub

    Private Sub frm_HELP_NUMERIC_orig_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        numValue.Focus()
        numValue.Select(0, numValue.Text.Length)
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ElseIf e.KeyCode = Keys.Enter Then
            btnChose_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnChose_Click(sender As Object, e As EventArgs) Handles btnChose.Click
        ' The typed text counts even when the box has not yet taken it over into Value.
        Dim d As Decimal
        If Decimal.TryParse(numValue.Text, d) Then numValue.Value = Math.Min(Math.Max(d, numValue.Minimum), numValue.Maximum)
        CHOSED_VALUE = CDbl(Math.Round(numValue.Value, numValue.DecimalPlaces))
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
