''' <summary>
''' Holds one ULAZI_IZLAZI record together with joined membership and contact details, and passes it
''' to DAL_DB_ULAZI_IZLAZI. The ID constructor loads the record and copies the first row through
''' SetRow. If no row comes back, the fields keep their defaults and no error is raised. SetRow
''' accepts any row object that GetValue can read, so rows from other queries with the same column
''' names can fill an item. Insert, Update and Delete hand the item or its ID to the data layer and
''' do not reload afterwards, so this class leaves ID unchanged after Insert. Each failure is
''' rethrown as a new exception that keeps the original message and inner exception.
''' </summary>
Public Class UI_Item


    Dim m_oDB As DAL_DB_ULAZI_IZLAZI

    Public ID As Integer
    Public MEM_ID As Integer
    Public MEM_IDENTIFICATION As String
    Public MEM_DATE_VALIDITY As Date
    Public MEM_TYPE As String
    Public MEM_TYPE_ID As Integer
    Public MEM_IS_ACTIVE As Boolean

    Public CONTACT As String
    Public CONTACT_ID As System.Guid
    Public CONTACT_MAJOR As String
    Public CONTACT_ID_MAJOR As System.Guid
    Public DATUM_START As Date
    Public DATUM_STOP As Date
    Public DATUM_START_PLANED As Date
    Public DATUM_STOP_PLANED As Date
    Public DATUM_CREATED As Date

    Public USER_ID_CREATED As Integer
    Public KORISNIK_KREIRAO As String


    Public OPIS As String


    Sub New(ByVal iID As Integer)
        Dim m_oDB As New DAL_DB_ULAZI_IZLAZI(G_ConString)

        Dim dtData As DataTable

        Try
            dtData = m_oDB.ULAZI_IZLAZI_GetByID(iID)
            If dtData.Rows.Count > 0 Then
                SetRow(dtData.Rows(0))
            End If

        Catch ex As Exception

            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub New()
    End Sub

    Public Sub SetRow(ByVal oRow As Object)
        Try
            ID = GetValue(oRow, "UI_ID")
            DATUM_START = GetValue(oRow, "UI_DATE_START")
            DATUM_STOP = GetValue(oRow, "UI_DATE_END")
            DATUM_START_PLANED = GetValue(oRow, "UI_DATE_PLAN_START")
            DATUM_STOP_PLANED = GetValue(oRow, "UI_DATE_PLAN_END")
            USER_ID_CREATED = GetValue(oRow, "UI_USER_ID_CREATED")
            MEM_ID = GetValue(oRow, "UI_MEM_ID")

            MEM_IDENTIFICATION = GetValue(oRow, "MEM_IDENTIFICATION")
            MEM_DATE_VALIDITY = GetValue(oRow, "MEM_DATE_VALIDITY")
            MEM_TYPE = GetValue(oRow, "MTY_NAZIV")
            CONTACT = GetValue(oRow, "ContactName")
            CONTACT_ID = GetValue(oRow, "UI_CONTACT_ID")
            CONTACT_MAJOR = GetValue(oRow, "ContactName_MAJOR")
            CONTACT_ID_MAJOR = GetValue(oRow, "UI_CONTACT_MAJOR_ID")
            OPIS = GetValue(oRow, "UI_DESCRIPTION")
            MEM_TYPE_ID = GetValue(oRow, "MEM_MTY_ID")
            MEM_IS_ACTIVE = GetValue(oRow, "MEM_IS_ACTIVE")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    '********** ULAZI_IZLAZI  *************
    Public Sub Insert()
        m_oDB = New DAL_DB_ULAZI_IZLAZI(G_ConString)

        Try
            m_oDB.ULAZI_IZLAZI_Insert(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
    Public Sub Update()
        m_oDB = New DAL_DB_ULAZI_IZLAZI(G_ConString)

        Try
            m_oDB.ULAZI_IZLAZI_Update(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
    Public Sub Delete()
        m_oDB = New DAL_DB_ULAZI_IZLAZI(G_ConString)

        Try
            m_oDB.ULAZI_IZLAZI_Delete(Me.ID)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


End Class
