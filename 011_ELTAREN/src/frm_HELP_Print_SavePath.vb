''' <summary>
''' Printing every document of a list: how many copies of each (m_broj_ispisa, 0 = none) and, when saving is ticked,
''' the folder the documents are saved to (m_path_save, "" = not saved). A ticked save needs an existing folder.
''' </summary>
Public Class frm_HELP_Print_SavePath

    ''' <summary>
    ''' Copy count handed back to the caller, written only when OK passes validation; a negative
    ''' entry is stored as 0.
    ''' </summary>
    Public m_broj_ispisa As Integer = 1
    ''' <summary>
    ''' Stays "" unless saving is ticked, so "" also means the documents are not saved.
    ''' </summary>
    Public m_path_save As String = ""

    Public Sub New()
        InitializeComponent()
        neCopies.Value = 1
        ' The path box and browse button are switched on only by cbSave_CheckedChanged.
        txtPath.Enabled = False
        btnPath.Enabled = False
    End Sub

    Private Sub cbSave_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbSave.CheckedChanged
        txtPath.Enabled = cbSave.Checked
        btnPath.Enabled = cbSave.Checked
    End Sub

    Private Sub btnPath_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPath.Click
        Using dlg As New FolderBrowserDialog
            ' The browser opens at the typed folder only when that folder exists.
            If txtPath.Text.Trim <> "" AndAlso IO.Directory.Exists(txtPath.Text.Trim) Then dlg.SelectedPath = txtPath.Text.Trim
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then txtPath.Text = dlg.SelectedPath
        End Using
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Dim iCopies As Integer = 0
        Try
            ' An empty value, DBNull or a failed conversion leaves iCopies at 0, because the
            ' exception is swallowed.
            If neCopies.Value IsNot Nothing AndAlso neCopies.Value IsNot DBNull.Value Then iCopies = CInt(neCopies.Value)
        Catch ex As Exception
        End Try
        If iCopies < 0 Then iCopies = 0
        Dim sPath As String = ""
        If cbSave.Checked Then
            sPath = txtPath.Text.Trim
            ' On refusal the dialog stays open and neither public field changes.
            If sPath = "" OrElse Not IO.Directory.Exists(sPath) Then
                MessageBox.Show("Odaberite postojeću mapu za spremanje dokumenata!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If
        m_broj_ispisa = iCopies
        m_path_save = sPath
        ' Setting DialogResult closes the modal dialog, so the caller reads both fields only after
        ' this point.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frm_HELP_Print_SavePath_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
    End Sub

End Class
