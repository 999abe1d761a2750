' Builds the reservation item form and maps its keyboard shortcuts. The constructor loads the
' fiscalization configuration only if it is still Nothing, applies the mode, then loads the passed
' reservation, and the key handler uses that mode to pick which action a key may fire.
Imports System.Data.SqlClient
Imports DRATATO
Imports IzracunKamata

Partial Public Class frm_REZ_RezervacijaItem2
    Inherits System.Windows.Forms.Form

    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents Label2 As Label



#Region " FORM PROPERTIES "

    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList

#End Region

#Region " PUBLIC PROPERTIES "

    Public ISChanged As Boolean = False

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            Case Keys.Escape
                Me.Close()
                Return

            Case Keys.F5, Keys.Insert
                ' Mode 2 blocks add and save through the keyboard, while F6 edit works only in
                ' mode 2.
                If m_Mode = 2 Then Exit Sub

                ' The click handlers get Nothing as sender and e, so on this path they receive no
                ' event data.
                Call btnAdd_Click(Nothing, Nothing)
                Return

            Case Keys.F6
                If m_Mode <> 2 Then Exit Sub

                Call btnEdit_Click(Nothing, Nothing)
                Return

            Case Keys.F9
                If m_Mode = 2 Then Exit Sub

                Call btnSave_Click_1(Nothing, Nothing)
                Return

            Case Else
                ' Any key not handled above goes to ShowPrecaci.
                ShowPrecaci(e)

        End Select

    End Sub

#End Region


    Public Sub New(ByRef myAppointmentEvent As REZ_ResoutceRezervacija, ByVal iMODE As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        If varConfig_FISKALIZACIJA Is Nothing Then
            Init_Config_Fiskalizacija()
        End If

        SetMode(iMODE)

        Call LoadData(myAppointmentEvent)

    End Sub

    Private m_FileCount As Integer = 0

End Class
