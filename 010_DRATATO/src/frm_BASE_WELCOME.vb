''' <summary>
''' Welcome form that fills its container, takes its background from Var_Color_PanelBackground, and
''' keeps PictureBox1 centred each time it is resized.
''' </summary>
Public Class frm_BASE_WELCOME

    Private Sub frm_PN_WELCOME_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_PanelBackground
        Me.Dock = DockStyle.Fill

    End Sub

    Private Sub frm_BASE_WELCOME_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try


            Dim LOC As New Point
            ' Centring example: an 800-pixel-wide form with a 200-pixel picture gives X = 300.
            LOC.X = CInt((Me.Width - Me.PictureBox1.Width) / 2)
            LOC.Y = CInt((Me.Height - Me.PictureBox1.Height) / 2)


            Me.PictureBox1.Location = LOC

        Catch ex As Exception

        End Try

    End Sub
End Class
