' Holds one bill-specification row as public fields, together with the lookup and tax columns that
' come back alongside it, and loads and saves that row through DAL_DB_FINANCE. Refresh reads the
' row by ID and copies its first row into the fields. Update writes the fields and then calls
' Refresh, so the object picks up stored values it cannot set itself, such as TAX_VALUE or
' NU_NAME.
Imports DRATATO

Public Class FIN_BillSpecification

    Public ID As Integer
    Public NAZIV As String
    Public ISPIS As String
    Public IS_URA As Boolean
    Public IS_IRA As Boolean
    Public DEFAULT_DESCRIPTION As String
    Public IS_DEFAULT As Boolean
    Public IS_ACTIVE As Boolean
    Public CHECK_TAX_0 As Boolean
    Public NU_ID As Integer
    Public NU_NAME As String
    Public PP_OZNAKA As String

    Public PP_ID As Integer
    Public NU_ACTIVE As Boolean
    Public BS_TAX_ID As Integer
    Public TAX_VALUE As Double
    Public TAX_NAME As String

    ''' <summary>
    ''' The row loads at once, so an ID with no matching row yields an object whose fields other
    ''' than ID keep their defaults.
    ''' </summary>
    Public Sub New(iID As Integer)
        ID = iID
        Refresh()
    End Sub

    Public Sub New()

    End Sub
    Public Sub Update()
        Dim DAL_DB As New DAL_DB_FINANCE(G_ConString)

        Try
            DAL_DB.BILLSPECIFICATIONS_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Refresh()

        Dim DAL_DB As New DAL_DB_FINANCE(G_ConString)

        Try
            Dim DT As DataTable

            DT = DAL_DB.BILLSPECIFICATIONS_GetByID(ID)

            ' When no row matches, every field stays unchanged and no error is raised.
            If DT.Rows.Count > 0 Then
                ID = GetValue(DT.Rows(0), "BS_ID")
                ' Text columns are read with GetStringValue, while every other column goes through
                ' GetValue and is converted implicitly to the field's type.
                NAZIV = GetStringValue(DT.Rows(0), "BS_NAZIV")
                ISPIS = GetStringValue(DT.Rows(0), "BS_ISPIS")
                IS_URA = GetValue(DT.Rows(0), "BS_IS_URA")
                IS_IRA = GetValue(DT.Rows(0), "BS_IS_IRA")
                DEFAULT_DESCRIPTION = GetStringValue(DT.Rows(0), "BS_DEFAULT_DESCRIPTION")
                IS_DEFAULT = GetValue(DT.Rows(0), "BS_IS_DEFAULT")
                IS_ACTIVE = GetValue(DT.Rows(0), "BS_IS_ACTIVE")
                CHECK_TAX_0 = GetValue(DT.Rows(0), "BS_CHECK_TAX_0")
                NU_ID = GetValue(DT.Rows(0), "BS_NU_ID")
                NU_ACTIVE = GetValue(DT.Rows(0), "NU_ACTIVE")
                NU_NAME = GetStringValue(DT.Rows(0), "NU_NAME")
                PP_OZNAKA = GetStringValue(DT.Rows(0), "PP_OZNAKA")
                PP_ID = GetValue(DT.Rows(0), "PP_ID")
                ' This field is filled from the TAX_ID column rather than from a BS_-prefixed one.
                BS_TAX_ID = GetValue(DT.Rows(0), "TAX_ID")
                TAX_VALUE = GetValue(DT.Rows(0), "TAX_VALUE")
                TAX_NAME = GetStringValue(DT.Rows(0), "TAX_NAME")
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
