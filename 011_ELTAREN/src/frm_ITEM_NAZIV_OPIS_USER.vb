Imports DRATATO

''' <summary>
''' Bill description editor of list 62: a description is shared (no user) or, with "Samo za mene",
''' owned by the logged user. Another user's own description is not changed here.
''' </summary>
Public Class frm_ITEM_NAZIV_OPIS_USER

    Public Sub New(ByVal iTip As Integer, ByVal sCaptionNaziv As String, ByVal sCaptionOpis As String)
        MyBase.New(iTip, sCaptionNaziv, sCaptionOpis)
        InitializeComponentUser()
    End Sub

    Protected Overrides Sub ShowFields()
        MyBase.ShowFields()
        chkUser.Checked = m_ImputObject.USER_ID > 0
    End Sub

    Protected Overrides Function ReadFields() As Boolean
        If m_ImputObject.USER_ID > 0 AndAlso m_ImputObject.USER_ID <> G_Korisnik_Logged.ID Then
            MessageBox.Show("Opis pripada drugom korisniku!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        m_ImputObject.USER_ID = If(chkUser.Checked, G_Korisnik_Logged.ID, 0)
        Return MyBase.ReadFields()
    End Function

End Class
