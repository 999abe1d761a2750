''' <summary>
''' Card of an article in a warehouse: every document that moved it, with the running stock (RM_KarticaMaterijala,
''' action 605). The filter brings the article (ARTIKL_ID) and the warehouse.
''' </summary>
Public Class frm_RM_IZV_KarticaArtikla
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        If m_Filter.SKLADISTE_ID = 0 Then SetDefaultSkladisteToFilter(m_Filter)
        USE_DATE = False
        lblTitle.Text = "Kartica artikla - " & m_Filter.ARTIKL & " - " & m_Filter.SKLADISTE
    End Sub

    Protected Overrides Sub SetFilterExtra()
        SetIspisFilter("Artikl: " & m_Filter.ARTIKL & ", skladište: " & m_Filter.SKLADISTE)
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return 605
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"ULAZ", "IZLAZ"}
    End Function

    Private Sub grdItems_DoubleClickOpen(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        If bIsSelectActive OrElse grdItems.ActiveRow Is Nothing Then Exit Sub
        Show_RM_DocumentDetail(CInt(GetValue(grdItems.ActiveRow, "SDZ_ID")))
    End Sub

End Class
