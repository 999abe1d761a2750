' Fills its container with the panel background colour and keeps PictureBox1 centred on every
' resize.
Imports DRATATO
Public Class frm_CAMP_WELCOME
    Private Sub frm_PN_WELCOME_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = Var_Color_PanelBackground
        Me.Dock = DockStyle.Fill
    End Sub
    Private Sub frm_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Try

            Dim myNewLocation As New Point
            ' For a form 800 wide and a picture 200 wide, X = (800 - 200) / 2 = 300.
            myNewLocation.X = CInt((Me.Width - Me.PictureBox1.Width) / 2)
            myNewLocation.Y = CInt((Me.Height - Me.PictureBox1.Height) / 2)
            Me.PictureBox1.Location = myNewLocation

        Catch ex As Exception

        End Try
       
    End Sub
End Class
