''' <summary>
''' Retail bills prepared for the accounting program: the export data of each day of the period
''' (XX_EXPORT_DO_GET_BILL_EXPORT_DATA through DAL_DB_FINANCE.EXPORT_DO_GET_BILL_EXPORT_DATA), optionally of one
''' business premises, shown in the grid and written out with the frame's Excel export.
''' </summary>
Public Class frm_MP_KNJIGOVODSTVO_EXPORT
    Inherits frm_IZV_BASE_REPORT

    Public Sub New()
        MyBase.New(New BASE_FILTER, False)
        lblTitle.Text = "Izvoz maloprodaje za knjigovodstvo"
        USE_POSLOVNI_PROSTOR = True
        m_Filter.DateFrom = DateToMinHour(Now.AddDays(-1))
        m_Filter.DateTo = DateToMaxHour(Now.AddDays(-1))
    End Sub

    Protected Overrides Function LoadResult(ByRef sError As String) As Object
        Try
            Dim oDAL As New DAL_DB_FINANCE(G_ConString)
            Dim dtAll As DataTable = Nothing
            Dim dDay As Date = m_Filter.DateFrom.Date
            Do While dDay <= m_Filter.DateTo.Date
                Dim f As New BASE_FILTER
                f.DateFrom = dDay
                f.POSLOVNI_PROSTOR_ID = m_Filter.POSLOVNI_PROSTOR_ID
                Dim ds As DataSet = oDAL.EXPORT_DO_GET_BILL_EXPORT_DATA(f)
                If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
                    If dtAll Is Nothing Then dtAll = ds.Tables(0).Clone
                    For Each r As DataRow In ds.Tables(0).Rows
                        dtAll.ImportRow(r)
                    Next
                End If
                dDay = dDay.AddDays(1)
            Loop
            Return If(dtAll, New DataTable)
        Catch ex As Exception
            sError = ex.Message
            Return Nothing
        End Try
    End Function

End Class
