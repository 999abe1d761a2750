Imports DRATATO.mod_Global

''' <summary>
''' The background page a module main form shows behind its screens (like frm_PROJ_WELCOME): the
''' module's picture centred on the panel colour. The module number callers pass picks the picture
''' (5, the service modules: MainImage_SERVIS).
''' </summary>
Public Class frm_WELCOME
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public ReadOnly m_Modul As Integer

    Public Sub New(ByVal iModul As Integer)
        m_Modul = iModul
        PictureBox1 = New PictureBox With {.Name = "PictureBox1", .Size = New Size(617, 283), .SizeMode = PictureBoxSizeMode.Zoom}
        Select Case iModul
            Case 5
                PictureBox1.Image = Global.ELTAREN.My.Resources.Resources.MainImage_SERVIS
        End Select
        Controls.Add(PictureBox1)
        ClientSize = New Size(627, 324)
        MaximizeBox = False
        MinimizeBox = False
        ShowIcon = False
        Name = "frm_WELCOME"
    End Sub

    Private Sub frm_WELCOME_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = Var_Color_PanelBackground
        Me.Dock = DockStyle.Fill
    End Sub

    Private Sub frm_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        Try
            PictureBox1.Location = New Point(CInt((Me.Width - PictureBox1.Width) / 2), CInt((Me.Height - PictureBox1.Height) / 2))
        Catch ex As Exception
        End Try
    End Sub
End Class
