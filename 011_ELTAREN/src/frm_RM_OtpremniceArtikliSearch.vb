''' <summary>
''' Search of delivery notes (otpremnice, document kind 3) by label, partner, partner document or description
''' for a period (RM_DNEVNIK_SKLADISTA_Get_By_Filter). Double click opens the delivery note; in select mode OK
''' hands the chosen rows back in CHOSED_ROWS.
''' </summary>
Public Class frm_RM_OtpremniceArtikliSearch
    Inherits frm_IZV_BASE_REPORT

    Public Const DOKUMENT_OTPREMNICA As Integer = 3

    Public Sub New(Optional ByVal bSelectMode As Boolean = False)
        MyBase.New(New BASE_FILTER, bSelectMode)
        m_Filter.DateFrom = New Date(Now.Year, Now.Month, 1)
        m_Filter.DateTo = Now
        USE_FIND = True
        USE_COMPANY = True
        lblTitle.Text = "Pretraga otpremnica"
    End Sub

    Protected Overrides Sub SetFilterExtra()
        m_Filter.DOKUMENT_ID = DOKUMENT_OTPREMNICA
    End Sub

    Protected Overrides Function LoadResult(ByRef sError As String) As Object
        Try
            Return New DAL_DB_SKLADISTA(G_ConString).RM_DNEVNIK_SKLADISTA_Get_By_Filter(m_Filter)
        Catch ex As Exception
            sError = GetErrorMessage(ex.Message)
            Return Nothing
        End Try
    End Function

    Protected Overrides Function TotalColumns() As String()
        Return New String() {"NV", "MV"}
    End Function

    Private Sub grdItems_DoubleClickOpen(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        If bIsSelectActive OrElse grdItems.ActiveRow Is Nothing Then Exit Sub
        Show_RM_DocumentDetail(CInt(GetValue(grdItems.ActiveRow, "SDZ_ID")))
    End Sub

End Class
