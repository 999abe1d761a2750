''' <summary>
''' Material used by the normatives of the articles shipped on delivery notes in the period
''' (procedure RM_MATERIALS_BY_NORMATIVS_GetBy_OTPREMNICE). In select mode the chosen rows (ART_ID,
''' ART_COUNT, ART_IS_USLUGA, NORM_ID) go into an issue note.
''' </summary>
Public Class frm_IZV_REKAPITULACIJA_REPROMATERIJALA_PO_NORMATIVIMA_OTPREMNICA
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, Optional ByVal bMultiSelect As Boolean = False)
        MyBase.New(oFilter, bSelectMode, bMultiSelect)
        lblTitle.Text = "Repromaterijal po normativima otpremnica"
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return 730
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"ART_COUNT"}
    End Function

End Class
