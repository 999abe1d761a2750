' The parts of a court-register company record (CompanyDetail). Lower-case names mirror the JSON
' keys so that deserialization fills them; only the keys the code reads carry fields.

Public Class SudNadlezan
    Public Property naziv As String
End Class

Public Class SudSluzba
End Class

Public Class Postupak
End Class

Public Class Tvrtka
End Class

Public Class SkracenaTvrtka
    Public Property ime As String
End Class

Public Class Sjediste
    Public Property ulica As String
    Public Property kucni_broj As Integer
    Public Property kucni_podbroj As String
    Public Property naziv_naselja As String
End Class

Public Class EmailAdrese
    Public Property adresa As String
End Class

Public Class PravniOblik
End Class

Public Class PredmetiPoslovanja
End Class

Public Class Valuta
    Public Property naziv As String
End Class

Public Class TemeljniKapitali
    Public Property iznos As Decimal
    Public Property valuta As Valuta
End Class

Public Class Gfi
End Class
