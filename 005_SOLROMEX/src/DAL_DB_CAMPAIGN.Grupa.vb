' Fills a new DataTable with the companies and contacts of one group from the stored procedure
' CMP_GRUPA_CompanyContacts_GetByGroupID, built through the class's shared SQL and Command
' helpers.
Imports DRATATO

Partial Public Class DAL_DB_CAMPAIGN

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' The companies and contacts of a group (frm_IZV_BASE_Grupa_CompanyContacts_2)
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function GRUPA_CompanyContacts_GetByGroupID(ByVal iGroupID As Integer) As DataTable

        Try
            GRUPA_CompanyContacts_GetByGroupID = New DataTable
            SQL = "CMP_GRUPA_CompanyContacts_GetByGroupID"
            Command = Nothing
            InitializeCommand()
            ' The group ID passes as @BUSINESS_ID, the ID of a BASE_BUSINESS_GetAll row.
            AddParameter("@BUSINESS_ID", SqlDbType.Int, 15, iGroupID)
            FillDataTable(GRUPA_CompanyContacts_GetByGroupID)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function

End Class
