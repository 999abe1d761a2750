''' <summary>
''' Goods shipped (delivery notes) against goods billed, per article, for the period
''' (procedure IZV_REKAPITULACIJA_OTPREMLJENE_FAKTURIRANE_ROBE).
''' </summary>
Public Class frm_IZV_REKAPITULACIJA_OTPREMLJENE_FAKT_ROBE
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        lblTitle.Text = "Rekapitulacija otpremljene i fakturirane robe"
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return 724
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"OTPREMLJENO", "FAKTURIRANO", "RAZLIKA"}
    End Function

End Class
