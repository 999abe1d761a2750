''' <summary>
''' Card of a record of class 6 (Nesukladnost proizvoda): the record card of frm_EVIDENCIJA_CL2_OBJEKT under its own title.
''' </summary>
Public Class frm_EVIDENCIJA_CL6_NESUKLAD_PRO
    Inherits frm_EVIDENCIJA_CL2_OBJEKT

    Public Sub New()
        MyBase.New()
    End Sub

    Private Sub frm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Me.Text = "Nesukladnost proizvoda" & If(m_EVIDENCIJA.ID > 0, " " & m_EVIDENCIJA.LABEL, "")
    End Sub

End Class
