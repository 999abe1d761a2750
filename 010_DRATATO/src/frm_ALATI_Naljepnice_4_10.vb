''' <summary>
''' Address labels on A4 sheets, 4 x 10 labels a page; the recipients and the printing are those of frm_ALATI_Naljepnice_2_4.
''' </summary>
Public Class frm_ALATI_Naljepnice_4_10
    Inherits frm_ALATI_Naljepnice_2_4

    Public Sub New()
        MyBase.New(4, 10, False, "Naljepnice 4 x 10")
    End Sub
End Class
