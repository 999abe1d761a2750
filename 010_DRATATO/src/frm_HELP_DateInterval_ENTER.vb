''' <summary>
''' Collects a date range from the user in a modal dialog. The constructor sets the title and
''' preloads both pickers. Choosing stores the range in the two public fields and returns OK.
''' Callers should read those fields only after an OK result, since Cancel and Escape leave them
''' unset.
''' </summary>
Public Class frm_HELP_DateInterval_ENTER

    Public CHOSED_FROM As DateTime
    Public CHOSED_TO As DateTime

    Private Sub frm_DateTimeSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground

            dtFrom.BackColor = Var_Color_Mode_Edit
            dtTo.BackColor = Var_Color_Mode_Edit

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Escape closes the dialog; any other key goes to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub


    Public Sub New(ByVal sTitle As String, ByVal datStart As DateTime, ByVal datEND As DateTime)
        InitializeComponent()
        Try
            Me.Text = sTitle
            ' A date outside the picker's MinDate or MaxDate is brought to the nearest allowed date.
            dtFrom.Value = ClampToPicker(dtFrom, datStart)
            dtTo.Value = ClampToPicker(dtTo, datEND)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only the from picker is reset, to the current date and time; the to picker keeps its value.
    ''' </summary>
    Public Sub ClearAllTextBoxes()
        dtFrom.Value = Now
    End Sub

    ''' <summary>
    ''' Assigning a DateTimePicker value outside its MinDate..MaxDate range throws, which this
    ''' avoids.
    ''' </summary>
    Private Shared Function ClampToPicker(ByVal picker As DateTimePicker, ByVal d As DateTime) As DateTime
        If d < picker.MinDate Then Return picker.MinDate
        If d > picker.MaxDate Then Return picker.MaxDate
        Return d
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnChose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChose.Click
        ' Both values pass through the hour helpers before being stored, and only then is OK set,
        ' which closes the modal dialog.
        CHOSED_FROM = DateToMinHour(dtFrom.Value)
        CHOSED_TO = DateToMaxHour(dtTo.Value)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
