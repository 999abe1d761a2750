''' <summary>
''' Membership (članarine) system settings (DB_SETTINGS MEM_*): loyalty points on or off, points earned
''' per amount, amount per point spent and the article the points are paid with.
''' </summary>
Public Class frm_ADMIN_SYSTEM_CLANARINE
    Inherits frm_ADMIN_SettingsBase

    Public Sub New()
        MyBase.New("Postavke članarina")
        Dim d As Func(Of Object) = Function() G_Postavke_DB
        AddField(d, "MEM_HAVE_LOYALTY", "Program vjernosti (bodovi)", "MEM_HAVE_LOYALTY")
        AddField(d, "MEM_LOYALTY_EARNED_POINT_RATIO", "Bodova po iznosu", "MEM_LOYALTY_EARNED_POINT_RATIO")
        AddField(d, "MEM_LOYALTY_POINT_SPENT_RATIO", "Iznos po potrošenom bodu", "MEM_LOYALTY_POINT_SPENT_RATIO")
        AddField(d, "MEM_LOYALTY_ART_ID", "Artikl za plaćanje bodovima (ID)", "MEM_LOYALTY_ART_ID")
        FinishLayout()
    End Sub

    Protected Overrides Function ValidateData() As String
        If CType(FieldControl("MEM_HAVE_LOYALTY"), CheckBox).Checked AndAlso CType(FieldControl("MEM_LOYALTY_ART_ID"), NumericUpDown).Value <= 0 Then Return "Unesite artikl za plaćanje bodovima!"
        Return MyBase.ValidateData()
    End Function
End Class
