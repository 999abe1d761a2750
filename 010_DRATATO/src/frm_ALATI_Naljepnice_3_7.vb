''' <summary>
''' Address labels on A4 sheets, 3 x 7 labels a page; the recipients and the printing are those of frm_ALATI_Naljepnice_2_4.
''' </summary>
Public Class frm_ALATI_Naljepnice_3_7
    Inherits frm_ALATI_Naljepnice_2_4

    Public Sub New()
        MyBase.New(3, 7, False, "Naljepnice 3 x 7")
    End Sub
End Class
