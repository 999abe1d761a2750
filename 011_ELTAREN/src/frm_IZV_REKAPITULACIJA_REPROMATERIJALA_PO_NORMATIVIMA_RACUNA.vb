''' <summary>
''' Material used by the normatives of the articles sold on bills in the period
''' (procedure FIN_MATERIALS_BY_NORMATIVS_GetBy_SOLED_ARTICALS). In select mode the chosen rows (ART_ID,
''' ART_COUNT, ART_IS_USLUGA, NORM_ID) go into an issue note.
''' </summary>
Public Class frm_IZV_REKAPITULACIJA_REPROMATERIJALA_PO_NORMATIVIMA_RACUNA
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, Optional ByVal bMultiSelect As Boolean = False)
        MyBase.New(oFilter, bSelectMode, bMultiSelect)
        lblTitle.Text = "Repromaterijal po normativima računa"
        USE_POSLOVNI_PROSTOR = True
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return 721
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"ART_COUNT"}
    End Function

End Class
