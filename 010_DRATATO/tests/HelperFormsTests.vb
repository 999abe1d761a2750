' Drives the date-interval dialog with no database. Its choose button must hand back whole days
' around the times it was given, and its cancel button must close with Cancel.
Imports System.Windows.Forms

''' <summary>The date-interval dialog that the report buttons open, on the editor stand-ins.</summary>
Public Class HelperFormsTests

    Private Shared Sub Click(ByVal frm As Form, ByVal sButton As String)
        CType(frm.Controls.Find(sButton, True)(0), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub DateIntervalReturnsWholeDaysAndCancelKeepsNothing()
        Using frm As New frm_HELP_DateInterval_ENTER("Period", New Date(2026, 3, 5, 14, 7, 0), New Date(2026, 3, 9, 8, 0, 0))
            frm.Show()
            Click(frm, "btnChose")
            Assert.Equal(DialogResult.OK, frm.DialogResult)
            Assert.Equal(New Date(2026, 3, 5), frm.CHOSED_FROM)
            ' CHOSED_TO may carry milliseconds, so they are subtracted before the compare. The
            ' expected end is the last second of the end day, whatever hour was passed in.
            Assert.Equal(New Date(2026, 3, 9, 23, 59, 59), frm.CHOSED_TO.AddMilliseconds(-frm.CHOSED_TO.Millisecond))
        End Using
        Using frm As New frm_HELP_DateInterval_ENTER("Period", Now, Now)
            frm.Show()
            Click(frm, "btnCancel")
            Assert.Equal(DialogResult.Cancel, frm.DialogResult)
        End Using
    End Sub

End Class
