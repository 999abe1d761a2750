''' <summary>
''' Envelopes (DL): sender (own company) top left, recipient on the right, one a page; the recipients and the printing are those of frm_ALATI_Naljepnice_2_4.
''' </summary>
Public Class frm_ALATI_Omotnice
    Inherits frm_ALATI_Naljepnice_2_4

    Public Sub New()
        MyBase.New(1, 1, True, "Omotnice")
    End Sub
End Class
