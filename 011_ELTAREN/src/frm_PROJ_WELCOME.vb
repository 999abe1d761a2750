' Fills its host with the shared panel background colour and keeps PictureBox1 centred whenever
' the form is resized.
Imports DRATATO.mod_Global
Public Class frm_PROJ_WELCOME
    Private Sub frm_PN_WELCOME_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = Var_Color_PanelBackground
        Me.Dock = DockStyle.Fill
    End Sub
    Private Sub frm_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        Try
            Dim pnt_temp As New Point
            ' The / gives a Double that rounds to even when stored, so (801 - 200) / 2 = 300.5
            ' becomes 300.
            pnt_temp.X = (Me.Width - PictureBox1.Width) / 2
            pnt_temp.Y = (Me.Height - PictureBox1.Height) / 2
            PictureBox1.Location = pnt_temp
        Catch ex As Exception

        End Try
    End Sub
End Class
