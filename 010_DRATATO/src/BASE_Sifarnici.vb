''' <summary>
''' Payment type (table PAYMENT_TYPES). New(ID) loads it; throws when no row has this ID.
''' </summary>
Public Class BASE_PaymentType

    Public Property ID As Integer
    Public Property NAZIV As String = ""
    Public Property PAY_IS_FISKAL As Boolean
    Public Property PAY_FISKAL_ID As Integer
    Public Property PAY_IS_ACTIVE As Boolean = True
    Public Property KONTO_ID As Integer
    Public Property PAY_OPEN_MULTYPAY_FORM As Boolean

    Public Sub New()
    End Sub

    Public Sub New(ByVal iID As Integer)
        Dim oDB As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            Dim dt As DataTable = oDB.BASE_PAYMENTTYPES_GetByID(iID)
            If dt.Rows.Count = 0 Then Throw New Exception("Ne postoji način plaćanja!")
            ID = GetValue(dt.Rows(0), "PAY_ID")
            NAZIV = GetStringValue(dt.Rows(0), "PAY_NAME")
            PAY_IS_FISKAL = GetValue(dt.Rows(0), "PAY_IS_FISKAL")
            PAY_FISKAL_ID = GetValue(dt.Rows(0), "PAY_PTF_ID")
            PAY_IS_ACTIVE = GetValue(dt.Rows(0), "PAY_IS_ACTIVE")
            KONTO_ID = GetValue(dt.Rows(0), "PAY_KNT_ID")
            PAY_OPEN_MULTYPAY_FORM = GetValue(dt.Rows(0), "PAY_OPEN_MULTYPAY_FORM")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            oDB.Dispose()
        End Try
    End Sub

End Class

''' <summary>
''' Business branch (djelatnost) a company can be assigned to (table BUSSINESS).
''' </summary>
Public Class BASE_Grupa
    Public Property ID As Integer
    Public Property NAZIV As String = ""
End Class

''' <summary>
''' Occupation of a user (table OCUPATIONS).
''' </summary>
Public Class BASE_Ocupation
    Public Property ID As Integer
    Public Property NAZIV As String = ""
End Class

''' <summary>
''' Organisation unit of a user (table ORGANISATION_UNITS).
''' </summary>
Public Class BASE_OrganisationUnit
    Public Property ID As Integer
    Public Property NAZIV As String = ""
End Class
