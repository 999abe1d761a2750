''' <summary>
''' Settings of the card terminal (MONRI) of this computer (G_Postavke_LOCAL, saved to the local settings
''' file): terminal address, port and id, and the number of slip copies printed. Callers call LoadData.
''' </summary>
Public Class frm_Admin_MONRI
    Inherits frm_ADMIN_SettingsBase

    Public Sub New()
        MyBase.New("Postavke kartičnog terminala (MONRI)")
        Dim l As Func(Of Object) = Function() G_Postavke_LOCAL
        AddField(l, "MONRI_IP", "IP adresa terminala")
        AddField(l, "MONRI_PORT", "Port terminala")
        AddField(l, "MONRI_TERMINAL", "Oznaka terminala")
        AddField(l, "FIN_NUMBER_COPY_MONRI", "Broj kopija slipa")
        FinishLayout()
    End Sub

    Protected Overrides Function ValidateData() As String
        If FieldControl("MONRI_IP").Text.Trim <> "" AndAlso CType(FieldControl("MONRI_PORT"), NumericUpDown).Value <= 0 Then Return "Unesite port terminala!"
        Return MyBase.ValidateData()
    End Function
End Class
