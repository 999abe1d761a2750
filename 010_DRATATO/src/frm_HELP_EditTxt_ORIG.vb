''' <summary>
''' Text entry dialog: shows sValue for editing (one line or multi-line, optionally as a password)
''' and returns the text in CHOSED_VALUE (also readable in txtIMPUT) with DialogResult OK.
''' </summary>
Public Class frm_HELP_EditTxt_ORIG

    Public CHOSED_VALUE As String = ""
    ''' <summary>
    ''' Used in Shown, once the text box can take the focus.
    ''' </summary>
    Private m_bSelectAll As Boolean

    Public Sub New(Optional ByVal sValue As String = "", Optional ByVal bMultiLine As Boolean = False, Optional ByVal sCaption As String = "",
                   Optional ByVal iMaxLength As Integer = 500, Optional ByVal bPassword As Boolean = False,
                   Optional ByVal bCanEdit As Boolean = True, Optional ByVal bSelectAll As Boolean = False)
        InitializeComponent()
        Me.Text = sCaption
        lblCaption.Text = sCaption
        txtIMPUT.Multiline = bMultiLine
        If bMultiLine Then
            txtIMPUT.ScrollBars = ScrollBars.Vertical
            txtIMPUT.AcceptsReturn = True
            ' In multi-line mode the form and the text box both grow by 160 pixels, so the buttons
            ' keep their distance below the box.
            Me.Height = Me.Height + 160
            txtIMPUT.Height = txtIMPUT.Height + 160
        End If
        ' A limit of zero or less leaves the TextBox default MaxLength.
        If iMaxLength > 0 Then txtIMPUT.MaxLength = iMaxLength
        If bPassword Then txtIMPUT.PasswordChar = "*"c
        txtIMPUT.ReadOnly = Not bCanEdit
        ' Nothing becomes an empty string.
        txtIMPUT.Text = If(sValue, "")
        m_bSelectAll = bSelectAll
    End Sub

    Private Sub frm_HELP_EditTxt_ORIG_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtIMPUT.Focus()
        ' Without select-all the caret goes to the end of the text, with nothing selected.
        If m_bSelectAll Then txtIMPUT.SelectAll() Else txtIMPUT.Select(txtIMPUT.Text.Length, 0)
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ElseIf e.KeyCode = Keys.Enter AndAlso Not txtIMPUT.Multiline Then
            btnChose_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnChose_Click(sender As Object, e As EventArgs) Handles btnChose.Click
        ' The text is returned untrimmed; callers such as the event-type list trim it themselves.
        CHOSED_VALUE = txtIMPUT.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
