''' <summary>
''' Plain record with only public fields and no logic: an Integer ID, six String fields, one Boolean
''' flag, and five Double values, all read and set directly.
''' </summary>
Public Class ARTIKAL_WEB_SHOP
    Public ART_ID As Integer
    Public ART_NAZIV As String
    Public ART_SIFRA As String
    Public ART_BAR_KOD As String
    Public ART_OPIS As String
    Public ART_MJERA As String
    Public ART_VPC As Double
    Public ART_TAXES_VALUE As Double
    Public ART_MPC As Double
    Public ART_ACTIVE As Boolean
    Public ART_GRUPA As String
    Public ART_STANJE As Double
    Public ART_STANJE_RASPOLOZIVO As Double


End Class
