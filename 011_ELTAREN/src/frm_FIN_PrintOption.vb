''' <summary>
''' What a document list prints: OptionChosed 1 the list itself, 2 every document of the list, 0 nothing (closed).
''' </summary>
Public Class frm_FIN_PrintOption

    Public OptionChosed As Integer = 0

    Private Sub btnList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnList.Click
        OptionChosed = 1
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnDocuments_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDocuments.Click
        OptionChosed = 2
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCANCEL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCANCEL.Click
        OptionChosed = 0
    End Sub

    Private Sub frm_FIN_PrintOption_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
    End Sub

End Class
