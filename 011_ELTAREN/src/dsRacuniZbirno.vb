Partial Public Class dsRacuniZbirno
End Class
