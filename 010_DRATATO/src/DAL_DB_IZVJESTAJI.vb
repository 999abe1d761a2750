' Runs report queries over companies, contacts and groups. Each method fills a new DataTable from
' the stored procedure of the same name, using selected fields of one BASE_FILTER. Every method
' resets the inherited Command, sets SQL, calls InitializeCommand, adds parameters and calls
' FillDataTable. Because SQL and Command are shared, overwritten members, an instance should serve
' one call at a time. Errors are rethrown as a new Exception with the original message and inner
' exception.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Runtime.CompilerServices
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json

Public Class DAL_DB_IZVJESTAJI
    Inherits DAL_Common

    Public Sub New(ByVal ConString As String)
        MyBase.New(ConString)
    End Sub
    Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub
    ''' <summary>
    ''' The group IDs arrive as one VarChar string of size 400 in GRUPE_ID_LIST.
    ''' COMPANY_ONLY_PODRUZNICE, COMPANY_ONLY_FIRME and COMPANY_ALL are passed as they are, and the
    ''' assignee filters go through CheckInteger and CheckGUID.
    ''' </summary>
    Public Function IZV_COMPANY_GRUPE_LIST(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            IZV_COMPANY_GRUPE_LIST = New DataTable
            SQL = "IZV_COMPANY_GRUPE_LIST"
            InitializeCommand()
            AddParameter("@GROUP_ID_LIST", SqlDbType.VarChar, 400, CheckString(oFilter.GRUPE_ID_LIST))
            AddParameter("@COMPANY_ONLY_PODRUZNICE", SqlDbType.Bit, 50, oFilter.COMPANY_ONLY_PODRUZNICE)
            AddParameter("@COMPANY_ONLY_FIRME", SqlDbType.Bit, 50, oFilter.COMPANY_ONLY_FIRME)
            AddParameter("@COMPANY_ALL", SqlDbType.Bit, 50, oFilter.COMPANY_ALL)
            AddParameter("@USER_ASSIGNED_ID", SqlDbType.Int, 1000, CheckInteger(oFilter.USER_ASSIGNED_ID))
            AddParameter("@CONTACT_ASSIGNED_ID", SqlDbType.UniqueIdentifier, 1000, CheckGUID(oFilter.CONTACT_ASSIGNED_ID))
            FillDataTable(IZV_COMPANY_GRUPE_LIST)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function IZV_COMPANIES(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            IZV_COMPANIES = New DataTable
            SQL = "IZV_COMPANIES"
            InitializeCommand()
            AddParameter("@GROUP_ID_LIST", SqlDbType.VarChar, 400, CheckString(oFilter.GRUPE_ID_LIST))
            AddParameter("@ONLY_PODRUZNICA", SqlDbType.Bit, 50, oFilter.COMPANY_ONLY_PODRUZNICE)
            AddParameter("@USER_ASSIGNED_ID", SqlDbType.Int, 1000, CheckInteger(oFilter.USER_ASSIGNED_ID))
            AddParameter("@CONTACT_ASSIGNED_ID", SqlDbType.UniqueIdentifier, 1000, CheckGUID(oFilter.CONTACT_ASSIGNED_ID))
            FillDataTable(IZV_COMPANIES)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function IZV_MULTI_GROUP_GetCompaniesContacts(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            IZV_MULTI_GROUP_GetCompaniesContacts = New DataTable
            SQL = "IZV_MULTI_GROUP_GetCompaniesContacts"
            InitializeCommand()
            AddParameter("@GROUP_ID_LIST", SqlDbType.VarChar, 400, oFilter.GRUPE_ID_LIST)
            AddParameter("@IS_FIRMA", SqlDbType.Bit, 50, oFilter.IS_FIRMA)
            AddParameter("@IS_KONTAKT", SqlDbType.Bit, 50, oFilter.IS_KONTAKT)
            AddParameter("@IS_FIRMA_KONTAKTI", SqlDbType.Bit, 50, oFilter.IS_FIRMA_KONTAKTS)
            FillDataTable(IZV_MULTI_GROUP_GetCompaniesContacts)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Single-group form of the method above: it sends GROUP_ID as an Int instead of a list, with
    ''' the same three flags.
    ''' </summary>
    Public Function IZV_GROUP_GetCompaniesContacts(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            IZV_GROUP_GetCompaniesContacts = New DataTable
            SQL = "IZV_GROUP_GetCompaniesContacts"
            InitializeCommand()
            AddParameter("@GROUP_ID", SqlDbType.Int, 1000, oFilter.GROUP_ID)
            AddParameter("@IS_FIRMA", SqlDbType.Bit, 50, oFilter.IS_FIRMA)
            AddParameter("@IS_KONTAKT", SqlDbType.Bit, 50, oFilter.IS_KONTAKT)
            AddParameter("@IS_FIRMA_KONTAKTI", SqlDbType.Bit, 50, oFilter.IS_FIRMA_KONTAKTS)
            FillDataTable(IZV_GROUP_GetCompaniesContacts)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Sends only IS_FIRMA and IS_KONTAKT; no group or assignee field of the filter reaches the
    ''' procedure.
    ''' </summary>
    Public Function IZV_GROUP_Zbirno(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            IZV_GROUP_Zbirno = New DataTable
            SQL = "IZV_GROUP_Zbirno"
            InitializeCommand()
            AddParameter("@IS_FIRMA", SqlDbType.Bit, 50, oFilter.IS_FIRMA)
            AddParameter("@IS_KONTAKT", SqlDbType.Bit, 50, oFilter.IS_KONTAKT)
            FillDataTable(IZV_GROUP_Zbirno)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function IZV_COMPANIES_BY_KOR_ASSIGN(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            IZV_COMPANIES_BY_KOR_ASSIGN = New DataTable
            SQL = "IZV_COMPANIES_BY_KOR_ASSIGN"
            InitializeCommand()
            AddParameter("@KORISNIK_ASSIGN_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))
            FillDataTable(IZV_COMPANIES_BY_KOR_ASSIGN)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Uses the same assignee filter as IZV_COMPANIES_BY_KOR_ASSIGN, plus the IS_FIRMA and
    ''' IS_KONTAKT flags.
    ''' </summary>
    Public Function IZV_COMPANIES_CONTACTS_BY_KOR_ASSIGN(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            IZV_COMPANIES_CONTACTS_BY_KOR_ASSIGN = New DataTable
            SQL = "IZV_COMPANIES_CONTACTS_BY_KOR_ASSIGN"
            InitializeCommand()
            AddParameter("@KORISNIK_ASSIGN_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))
            AddParameter("@IS_FIRMA", SqlDbType.Bit, 50, oFilter.IS_FIRMA)
            AddParameter("@IS_KONTAKT", SqlDbType.Bit, 50, oFilter.IS_KONTAKT)
            FillDataTable(IZV_COMPANIES_CONTACTS_BY_KOR_ASSIGN)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
