' Holds one record's public fields and saves it by passing itself to
' DAL_DB_BASE_MODUL.KONTNI_PLAN_InsertOrUpdate, storing the returned integer in ID.
Imports System.Data.SqlClient

Public Class FIN_KontoItem
    Dim m_oDB As DAL_DB_BASE_MODUL
    Dim m_dtArtical As DataTable
    Public BROJ As String
    Public NAZIV As String
    Public ACTIVE As Boolean
    Public FORIN_ID As Double
    Public DATE_CREATED As Date
    Public GODINA As Integer
    Public USER_CREATED As Integer

    Public ID As Integer

    Sub New()

    End Sub
    Public Sub InsertOrUpdate()
        Dim oDB As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            ID = oDB.KONTNI_PLAN_InsertOrUpdate(Me)
        Catch ex As Exception
            ' On failure ID keeps its previous value, because the assignment never runs.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
