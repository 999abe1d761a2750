''' <summary>
''' A business partner (table COMPANY). A site (podružnica) is a company whose HEAD_COMPANY_ID
''' points to its head company; the head company's name, OIB, discount and payment delay come
''' with it. Loaded by ID through DAL_DB_BASE_MODUL and saved with BASE_InsertOrUpdateCompany.
''' </summary>
Public Class BASE_Company

    Public DS_COMPANY As DataSet

    Public Property Company_ID As Integer
    Public Property HEAD_COMPANY_ID As Integer
    Public Property CompanyName As String = ""
    Public Property CreatedOn As DateTime = Now
    Public Property ModifiedOn As DateTime = Now
    Public Property COMPANY_MB As String = ""
    Public Property OIB As String = ""
    Public Property ACCOUNT_NUMBER As String = ""
    Public Property ADDRES_STREET As String = ""
    Public Property ADDRESS_CITY As String = ""
    Public Property ADDRES_POSTALCODE As String = ""
    Public Property ADDRES_COUNTRY As String = ""
    Public Property ADDRES_COUNTRY_SIFRA As String = ""
    Public Property ADDRES_STREET_DELIVERY As String = ""
    Public Property ADDRESS_CITY_DELIVERY As String = ""
    Public Property ADDRES_POSTALCODE_DELIVERY As String = ""
    Public Property ADDRES_COUNTRY_DELIVERY As String = ""
    Public Property EMAIL As String = ""
    Public Property PHONE As String = ""
    Public Property FAX As String = ""
    Public Property WEB As String = ""
    Public Property DESCRIPTION As String = ""
    Public Property USER_ASSIGNED_ID As Integer
    Public Property CONTACT_ASSIGNED_ID As Guid = Guid.Empty
    Public Property COMP_RABAT As Decimal
    Public Property ODGODA_PLACANJA As Integer
    Public Property COMPANY_IS_GDPR As Boolean
    Public Property COMP_IS_BLOCKED As Boolean
    Public Property SIFRA_POSLOVNE_JEDINICE As String = ""
    Public Property GLN As String = ""
    Public Property SIFRA_IMPORT As String = ""

    'matična firma (za podružnice)
    Public Property HeadCompanyName As String = ""
    Public Property HeadCompany_OIB As String = ""
    Public Property HeadCompany_RABAT As Decimal
    Public Property HeadCompany_ODGODA_PLACANJA As Integer

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Loads the company with its full data set (BASE_COMPANY_GetByID with @FOOL = 1, kept in
    ''' DS_COMPANY). Throws when no company has this ID.
    ''' </summary>
    Public Sub New(ByVal iCompanyID As Integer)
        Dim oDB As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            DS_COMPANY = oDB.GetCompanyByID(iCompanyID)
            If DS_COMPANY.Tables.Count = 0 OrElse DS_COMPANY.Tables(0).Rows.Count = 0 Then Throw New Exception("Ne postoji firma!")
            SetRow(DS_COMPANY.Tables(0).Rows(0))
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            oDB.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Loads only the company row (BASE_COMPANY_GetByID without @FOOL). ID 0 (a document without a
    ''' company) leaves an empty company, Company_ID 0, as the print routines expect; another ID with no
    ''' company throws.
    ''' </summary>
    Public Sub New(ByVal iCompanyID As Integer, ByVal sOnlyRow As String)
        If iCompanyID = 0 Then Return
        Dim oDB As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            Dim dt As DataTable = oDB.COMPANY_GetCompanyRabat(iCompanyID)
            If dt.Rows.Count = 0 Then Throw New Exception("Ne postoji firma!")
            SetRow(dt.Rows(0))
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            oDB.Dispose()
        End Try
    End Sub

    Public Sub New(ByVal oRow As DataRow)
        SetRow(oRow)
    End Sub

    Public Sub SetRow(ByVal oRow As Object)
        Company_ID = GetValue(oRow, "COMPANY_ID")
        HEAD_COMPANY_ID = GetValue(oRow, "HEAD_COMPANY_ID")
        CompanyName = GetStringValue(oRow, "CompanyName")
        CreatedOn = GetValue(oRow, "CreatedOn")
        ModifiedOn = GetValue(oRow, "ModifiedOn")
        COMPANY_MB = GetStringValue(oRow, "COMPANY_MB")
        OIB = GetStringValue(oRow, "OIB")
        ACCOUNT_NUMBER = GetStringValue(oRow, "ACCOUNT_NUMBER")
        ADDRES_STREET = GetStringValue(oRow, "ADDRES_STREET")
        ADDRESS_CITY = GetStringValue(oRow, "ADDRESS_CITY")
        ADDRES_POSTALCODE = GetStringValue(oRow, "ADDRES_POSTALCODE")
        ADDRES_COUNTRY = GetStringValue(oRow, "ADDRES_COUNTRY")
        ADDRES_COUNTRY_SIFRA = GetStringValue(oRow, "DRZ_CODE")
        ADDRES_STREET_DELIVERY = GetStringValue(oRow, "ADDRES_STREET_DELIVERY")
        ADDRESS_CITY_DELIVERY = GetStringValue(oRow, "ADDRESS_CITY_DELIVERY")
        ADDRES_POSTALCODE_DELIVERY = GetStringValue(oRow, "ADDRES_POSTALCODE_DELIVERY")
        ADDRES_COUNTRY_DELIVERY = GetStringValue(oRow, "ADDRES_COUNTRY_DELIVERY")
        EMAIL = GetStringValue(oRow, "EMAIL")
        PHONE = GetStringValue(oRow, "PHONE")
        FAX = GetStringValue(oRow, "FAX")
        WEB = GetStringValue(oRow, "WEB")
        DESCRIPTION = GetStringValue(oRow, "DESCRIPTION")
        USER_ASSIGNED_ID = GetValue(oRow, "USER_ASSIGNED_TO_ID")
        Dim gContact = GetValue(oRow, "CONTACT_ASSIGNED_TO_ID")
        CONTACT_ASSIGNED_ID = If(gContact Is Nothing OrElse gContact.ToString = "", Guid.Empty, New Guid(gContact.ToString))
        COMP_RABAT = GetValue(oRow, "COMP_RABAT")
        ODGODA_PLACANJA = GetValue(oRow, "COMP_ODGODA_PLACANJA")
        COMPANY_IS_GDPR = GetValue(oRow, "COMPANY_IS_GDPR")
        COMP_IS_BLOCKED = GetValue(oRow, "COMP_IS_BLOCKED")
        SIFRA_POSLOVNE_JEDINICE = GetStringValue(oRow, "COMP_SIFRA_POSLOVNE_JEDINICE")
        GLN = GetStringValue(oRow, "COMP_GLN")
        SIFRA_IMPORT = GetStringValue(oRow, "COMP_SIFRA_IMPORT")
        HeadCompanyName = GetStringValue(oRow, "HeadCompanyName")
        HeadCompany_OIB = GetStringValue(oRow, "HeadCompany_OIB")
        HeadCompany_RABAT = GetValue(oRow, "HeadCompany_RABAT")
        HeadCompany_ODGODA_PLACANJA = GetValue(oRow, "HeadCompany_ODGODA_PLACANJA")
    End Sub

    ''' <summary>
    ''' Saves ACCOUNT_NUMBER (IBAN) of this company.
    ''' </summary>
    Public Sub Update_IBAN()
        Dim oDB As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            oDB.COMPANY_Update_IBAN(Company_ID, ACCOUNT_NUMBER)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            oDB.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The valid mobile numbers among the company's phone numbers (keys of the Hashtable).
    ''' </summary>
    Public Function GetCompany_MobilePhone(Optional bWithCountryPrefix As Boolean = False, Optional bOnlyCroatian As Boolean = True) As Hashtable
        Return Mod_SMS.GetValidMobiles(Me.PHONE, bWithCountryPrefix, bOnlyCroatian)
    End Function

    ''' <summary>
    ''' The partner's document folder, built as BASE_Contact.GetDocumentPath builds a contact's: the
    ''' documents path (or TELRAVO_PATH\FIRME\), the name when BASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME
    ''' is set, and the ID; created when missing. "" when no path is set; on a failure to create it,
    ''' the error message.
    ''' </summary>
    Public Function GetDocumentPath() As String
        Return DocumentFolder("FIRME\", If(G_Postavke_DB.BASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME, RemoveFileIlegalCharacters(CompanyName) + "_", "") & Company_ID.ToString)
    End Function

    ''' <summary>
    ''' sFolder under the documents path BASE_COMPANY_DOCUMENTS (or TELRAVO_PATH\sTelravoSub), created when
    ''' missing. "" when neither path is set; on a failure to create it, the error message.
    ''' </summary>
    Friend Shared Function DocumentFolder(ByVal sTelravoSub As String, ByVal sFolder As String) As String
        Dim sPath As String
        If G_Postavke_DB.BASE_COMPANY_DOCUMENTS.Trim <> "" Then
            sPath = G_Postavke_DB.BASE_COMPANY_DOCUMENTS.Trim
            If Not sPath.EndsWith("\") Then sPath += "\"
        ElseIf G_Postavke_DB.TELRAVO_PATH.Trim <> "" Then
            sPath = G_Postavke_DB.TELRAVO_PATH.Trim
            If Not sPath.EndsWith("\") Then sPath += "\"
            sPath += sTelravoSub
        Else
            Return ""
        End If
        sPath += sFolder
        If DirectoryExists(sPath) = False Then
            Dim result As ResultStruct = CreateDirectory(sPath)
            If result.iCodeID = -1 Then Return ""
        End If
        Return sPath
    End Function

End Class
