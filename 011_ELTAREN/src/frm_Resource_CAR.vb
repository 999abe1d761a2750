''' <summary>
''' Vehicle resource card (resource type class 1, the vehicles of travel orders): the resource card with the
''' registration as its name and the last kilometres recorded on travel orders (RES_GetLastKM_BY_VoziloID).
''' </summary>
Public Class frm_Resource_CAR
    Inherits frm_Resource

    Friend WithEvents lblKM As System.Windows.Forms.Label

    Public Sub New(ByVal iTipID As Integer)
        MyBase.New(iTipID, "Vozilo")
        lblNaziv.Text = "Registracija:"
        lblNumeric.Text = "Br. sjedala:"
        lblKM = New System.Windows.Forms.Label With {.Name = "lblKM", .Location = New System.Drawing.Point(10, 250), .Size = New System.Drawing.Size(230, 22)}
        Controls.Add(lblKM)
        Name = "frm_Resource_CAR"
    End Sub

    Protected Overrides Sub ShowData()
        MyBase.ShowData()
        Text = If(m_Resource.ID > 0, "Vozilo - " & m_Resource.NAZIV, "Novo vozilo")
        If lblKM Is Nothing Then Exit Sub
        lblKM.Text = ""
        If m_Resource.ID > 0 Then
            Try
                lblKM.Text = "Zadnja kilometraža: " & New DAL_DB_RESOURCE(G_ConString).RES_GetLastKM_BY_VoziloID(m_Resource.ID, Now).ToString("N0")
            Catch ex As Exception
            End Try
        End If
    End Sub

End Class
