''' <summary>
''' Customers ranked by what they were billed in the period (procedure IZV_FIN_KUPCI).
''' </summary>
Public Class frm_IZV_FIN_RANG_LISTA_KUPACA
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        lblTitle.Text = "Rang lista kupaca"
        USE_POSLOVNI_PROSTOR = True
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return BW.IZV_KUPCI
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"BROJ_RACUNA", "OSNOVICA", "PDV", "IZNOS"}
    End Function

End Class
