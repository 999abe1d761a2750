''' <summary>
''' Declares the form class; no members, fields or handlers are defined here.
''' </summary>
Public Class frm_ALATI_GM

End Class
