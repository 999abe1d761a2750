''' <summary>
''' Price change records (zapisnici o promjeni cijena, ZPC) of the retail warehouse in a period
''' (MP_PROMJENE_CIJENA_ZAGLAVLJE_GetByFilter, action 758); double-click opens the record (frm_MP_ZPC).
''' </summary>
Public Class frm_MP_ZPC_LISTA
    Inherits frm_IZV_BASE_REPORT

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(oFilter, bSelectMode)
        If m_Filter.SKLADISTE_ID = 0 Then SetDefaultSkladisteToFilter(m_Filter)
        lblTitle.Text = "Zapisnici o promjeni cijena - " & m_Filter.SKLADISTE
    End Sub

    Protected Overrides Sub SetFilterExtra()
        m_Filter.YEAR = If(m_Filter.DateFrom = Date.MinValue, 0, m_Filter.DateFrom.Year)
        SetIspisFilter("Skladište: " & m_Filter.SKLADISTE)
    End Sub

    Protected Overrides Function ActionIndex() As Integer
        Return 758
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"RAZLIKA_MPC"}
    End Function

    Private Sub grdItems_DoubleClickOpen(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        If bIsSelectActive OrElse grdItems.ActiveRow Is Nothing Then Exit Sub
        If ShowPromjenaCijene(CInt(GetValue(grdItems.ActiveRow, "PCZ_ID"))) Then RunFind()
    End Sub

End Class
