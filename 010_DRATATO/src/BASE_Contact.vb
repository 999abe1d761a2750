' Holds one contact record as plain properties and moves it between database rows, grid rows and
' the data-access layer. Rows from a DataTable, rows from an Infragistics grid and a fresh
' database lookup by Guid all pass through SetRow, which maps column names onto the fields and
' clears IS_CHANGED. Insert, Update and Delete hand the whole object, or its Contact_ID, to a
' DAL_DB_BASE_MODUL built from G_ConString on each call. SEND_SMS and GetDocumentPath combine the
' contact's data with global settings, report problems in message boxes and return a result
' instead of throwing.
Imports System.Web.UI
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Linq

Public Class BASE_Contact

    ''' <summary>
    ''' Data-access object kept for DeleteContact; see the Guid constructor for when it is set.
    ''' </summary>
    Private m_objContact As DAL_DB_BASE_MODUL
    ''' <summary>
    ''' Result of the lookup in the Guid constructor; its first table is also exposed as
    ''' DT_CONTACT_DATA.
    ''' </summary>
    Private m_dsContact As DataSet

    ''' <summary>
    ''' Filled only by the Guid constructor, and only when the lookup found a row; on other
    ''' instances it stays Nothing.
    ''' </summary>
    Public DT_CONTACT_DATA As DataTable

    Private m_FIRST_NAME As String
    Private m_surname As String
    Private m_Contact_ID As Guid
    ''' <summary>
    ''' SetRow stores -1 when the value read for SEX is Nothing, 1 when it converts to True and 0
    ''' when it converts to False.
    ''' </summary>
    Private m_SEX As Integer
    Private m_Title As String
    Private m_Department As String
    Private m_Birthdate As DateTime
    Private m_DoNotCallFlag As Boolean
    Private m_PhoneHome As String
    Private m_PhoneMobile As String
    Private m_PhoneWork As String
    Private m_FAX As String
    Private m_Email As String
    Private m_EmailAlternative As String
    Private m_Street As String
    Private m_ZIP As String
    Private m_Town As String
    Private m_Country As String
    Private m_Description As String
    Private m_CompanyName As String
    Private m_CompanyID As Integer
    Private m_PersonRoleID As Integer
    Private m_IS_PRIVATE As Boolean
    Private m_IS_MyContact As Boolean
    Private m_PersonRole As String
    Private m_OIB As String
    Private m_AKCIJA As String
    Private m_Image As Byte()

    Private m_USER_ASSIGNED_ID As Integer
    Private m_USER_ASSIGNED As String

    Public OPCINA As String
    Public ZUPANIJA As String
    Public KOTAR As String
    Public BirthdayPlace As String
    Public Citizenship As String
    Public CONTACT_IS_GDPR As Boolean

    Public COUNTRY_SIFRA As String

    ''' <summary>
    ''' SetRow resets this to False after a row loads; nothing in this class sets it to True.
    ''' </summary>
    Public IS_CHANGED As Boolean

    Public Property USER_ASSIGNED() As String
        Get
            Return m_USER_ASSIGNED
        End Get
        Set(ByVal value As String)
            m_USER_ASSIGNED = value
        End Set
    End Property

    Public Property USER_ASSIGNED_ID() As Integer
        Get
            Return m_USER_ASSIGNED_ID
        End Get
        Set(ByVal value As Integer)
            m_USER_ASSIGNED_ID = value
        End Set
    End Property

    Public Property Image() As Byte()
        Get
            Return m_Image
        End Get
        Set(ByVal value As Byte())
            m_Image = value
        End Set
    End Property


    Public Property AKCIJA() As String
        Get
            Return m_AKCIJA
        End Get
        Set(ByVal value As String)
            m_AKCIJA = value
        End Set
    End Property

    Public Property OIB() As String
        Get
            Return m_OIB
        End Get
        Set(ByVal value As String)
            m_OIB = value
        End Set
    End Property


    Public Property PersonRole() As String
        Get
            Return m_PersonRole
        End Get
        Set(ByVal value As String)
            m_PersonRole = value
        End Set
    End Property

    Public Property FIRST_NAME() As String
        Get
            Return m_FIRST_NAME
        End Get
        Set(value As String)
            m_FIRST_NAME = value
        End Set
    End Property


    Public Property FamilyName() As String
        Get
            Return m_surname
        End Get
        Set(ByVal value As String)
            m_surname = value
        End Set
    End Property

    Public Property SEX() As Integer
        Get
            Return m_SEX
        End Get
        Set(ByVal value As Integer)
            m_SEX = value
        End Set
    End Property

    Public Property Contact_ID() As Guid
        Get
            Return m_Contact_ID
        End Get
        Set(ByVal value As Guid)
            m_Contact_ID = value
        End Set
    End Property


    Public Property Birthdate() As DateTime
        Get
            Return m_Birthdate
        End Get
        Set(ByVal value As DateTime)
            m_Birthdate = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return m_Title
        End Get
        Set(ByVal value As String)
            m_Title = value
        End Set
    End Property

    Public Property Department() As String
        Get
            Return m_Department
        End Get
        Set(ByVal value As String)
            m_Department = value
        End Set
    End Property

    Public Property DoNotCallFlag() As Boolean
        Get
            Return m_DoNotCallFlag
        End Get
        Set(ByVal value As Boolean)
            m_DoNotCallFlag = value
        End Set
    End Property

    Public Property PhoneHome() As String
        Get
            Return m_PhoneHome
        End Get
        Set(ByVal value As String)
            m_PhoneHome = value
        End Set
    End Property

    Public Property PhoneMobile() As String
        Get
            Return m_PhoneMobile
        End Get
        Set(ByVal value As String)
            m_PhoneMobile = value
        End Set
    End Property

    Public Property PhoneWork() As String
        Get
            Return m_PhoneWork
        End Get
        Set(ByVal value As String)
            m_PhoneWork = value
        End Set
    End Property


    Public Property Email() As String
        Get
            Return m_Email
        End Get
        Set(ByVal value As String)
            m_Email = value
        End Set
    End Property

    Public Property FAX() As String
        Get
            Return m_FAX
        End Get
        Set(ByVal value As String)
            m_FAX = value
        End Set
    End Property


    Public Property EmailAlternative() As String
        Get
            Return m_EmailAlternative
        End Get
        Set(ByVal value As String)
            m_EmailAlternative = value
        End Set
    End Property

    Public Property Street() As String
        Get
            Return m_Street
        End Get
        Set(ByVal value As String)
            m_Street = value
        End Set
    End Property

    Public Property ZIP() As String
        Get
            Return m_ZIP
        End Get
        Set(ByVal value As String)
            m_ZIP = value
        End Set
    End Property

    Public Property Town() As String
        Get
            Return m_Town
        End Get
        Set(ByVal value As String)
            m_Town = value
        End Set
    End Property

    Public Property Country() As String
        Get
            Return m_Country
        End Get
        Set(ByVal value As String)
            m_Country = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return m_Description
        End Get
        Set(ByVal value As String)
            m_Description = value
        End Set
    End Property

    Public Property CompanyName() As String
        Get
            Return m_CompanyName
        End Get
        Set(ByVal value As String)
            m_CompanyName = value
        End Set
    End Property

    Public Property CompanyID() As Integer
        Get
            Return m_CompanyID
        End Get
        Set(ByVal value As Integer)
            m_CompanyID = value
        End Set
    End Property

    Public Property PersonRoleID() As Integer
        Get
            Return m_PersonRoleID
        End Get
        Set(ByVal value As Integer)
            m_PersonRoleID = value
        End Set
    End Property

    Public Property IS_PRIVATE() As Boolean
        Get
            Return m_IS_PRIVATE
        End Get
        Set(ByVal value As Boolean)
            m_IS_PRIVATE = value
        End Set
    End Property

    Public Property IS_MyContact() As Boolean
        Get
            Return m_IS_MyContact
        End Get
        Set(ByVal value As Boolean)
            m_IS_MyContact = value
        End Set
    End Property


    ''' <summary>
    ''' A new contact gets its own Guid at once, so Insert can store it and GetDocumentPath can name
    ''' its folder before any database round trip.
    ''' </summary>
    Public Sub New()
        Me.Contact_ID = Guid.NewGuid()
    End Sub

    ''' <summary>
    ''' SAMO ZA KREIRANJE NOVOG OBJEKTA BEZ TVRTKE I SUDIONIKA
    ''' </summary>
    Public Sub New(ByVal oRow As DataRow)
        ' Unlike New(), no Guid is generated here; the contact keeps whatever the row's ID column
        ' holds.
        Me.SetRow(oRow)
    End Sub

    ''' <summary>
    ''' Grid rows go through the same SetRow mapping, so the same column names are read from the
    ''' grid row as from a DataRow.
    ''' </summary>
    Public Sub New(oRow As UltraGridRow)
        Me.SetRow(oRow)
    End Sub

    ''' <summary>
    ''' Insert, Update and Delete each build their own DAL from G_ConString per call. A failure is
    ''' rethrown as a plain Exception carrying the caught exception's message and its inner
    ''' exception, so callers cannot catch by the specific exception type.
    ''' </summary>
    Public Sub Insert()
        Dim objCon As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            objCon.BASE_InsertContact(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    'update kontakta
    Public Sub Update()
        Dim objCon As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            objCon.BASE_UpdateContact(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim objCon As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            objCon.BASE_DeleteContact(Me.Contact_ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the service answers 777. Codes 1 and 2 show a message; any other
    ''' code, a cancelled prompt, a missing number or password, or an exception leaves the result
    ''' False.
    ''' </summary>
    Public Function SEND_SMS() As Boolean
        SEND_SMS = False
        Try

            Dim poruka As String = ""
            Dim sBROJ_MOBITELA As String
            Dim sDISPLAY_NAME As String

            Dim oContact As BASE_Contact
            ' Reloads the contact from the database by ID, so the name and numbers come from the
            ' stored record rather than from unsaved edits on this instance; a missing record
            ' throws and lands in the Catch below.
            oContact = New BASE_Contact(Me.Contact_ID)

            sDISPLAY_NAME = oContact.FIRST_NAME + " " + oContact.FamilyName
            Dim brojevi As Hashtable = oContact.GetContact_MobilePhone()
            If brojevi.Count = 0 Then
                MessageBox.Show("Za kontakt nije vezan nijedan validni broj mobitela!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                SEND_SMS = False : Exit Function
            Else
                ' Takes the first key in the Hashtable's enumeration order, which follows hashing
                ' rather than the order the numbers were listed in.
                sBROJ_MOBITELA = brojevi.Keys.Cast(Of Object)().ElementAtOrDefault(0)
            End If

            Dim telravo_sms As org.telravo.www.TelravoLic
            Dim result As org.telravo.www.Struct_Result
            telravo_sms = New org.telravo.www.TelravoLic
            result = New org.telravo.www.Struct_Result
            ' Checked only after a number is found, so a contact without a mobile reports that
            ' problem first.
            If G_Postavke_DB.SMS_PASSWORD = "" Then
                MessageBox.Show("Nije postavljena šifra SMS-a", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                SEND_SMS = False : Exit Function
            End If


            ' Prompts again while the text is blank or whitespace; closing the dialog with
            ' anything but OK exits with the result still False.
            While poruka.Trim = ""
                Dim frm As New frm_HELP_EditTxt_ORIG(poruka, True, "Unesite poruku koju želite poslati SMS-om!", 500, False, True, False)
                If frm.ShowDialog <> Windows.Forms.DialogResult.OK Then
                    frm.Dispose() : Exit Function
                Else
                    poruka = frm.CHOSED_VALUE
                    frm.Dispose()
                End If
            End While

            ' The sender label sent with the message is the trimmed first and family name plus a
            ' fixed suffix.
            sDISPLAY_NAME = sDISPLAY_NAME.Trim + " - DIREKT"
            ' Credentials and licence serial come from global settings; the contact's Guid string
            ' is passed along with the number and the text.
            result = telravo_sms.Telravo_SMS_Insert(G_Postavke_DB.COMPANY.OIB, G_Postavke_DB.SMS_PASSWORD, mod_Licenca.var_licence_structure.serial_number, sBROJ_MOBITELA, poruka, Mod_SMS.SMS_SERVICE.TelravoSMS, 0, Me.Contact_ID.ToString, G_Postavke_LOCAL.SMS_POSL_PROSTOR, sDISPLAY_NAME)

            Dim INFO As String
            INFO = result.INFO_VALID.ToString
            If result.INFO_VALID = 1 Then
                MessageBox.Show("Nepoznati korisnik!!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                SEND_SMS = False
            ElseIf result.INFO_VALID = 2 Then
                SEND_SMS = False : MessageBox.Show("Nepoznata greška!!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf result.INFO_VALID = 777 Then
                SEND_SMS = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "INFO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function


    ''' <summary>
    ''' Takes Object so DataRow and UltraGridRow callers share one mapping; column names such as
    ''' LAST_NAME, DO_NOT_CALL and DRZ_CODE differ from the properties they fill.
    ''' </summary>
    Public Sub SetRow(ByVal oRow As Object)
        Try
            Me.m_FIRST_NAME = mod_Global.GetStringValue(oRow, "FIRST_NAME")
            Me.m_surname = mod_Global.GetStringValue(oRow, "LAST_NAME")
            Me.m_Contact_ID = mod_Global.GetValue(oRow, "ID")
            Me.m_Title = mod_Global.GetStringValue(oRow, "TITLE")
            Me.m_Department = mod_Global.GetStringValue(oRow, "DEPARTMENT")
            Me.m_Birthdate = mod_Global.GetValue(oRow, "BIRTHDATE")
            Me.m_DoNotCallFlag = mod_Global.GetValue(oRow, "DO_NOT_CALL")
            Me.m_PhoneHome = mod_Global.GetStringValue(oRow, "PHONE_HOME")
            Me.m_PhoneMobile = mod_Global.GetStringValue(oRow, "PHONE_MOBILE")
            Me.m_PhoneWork = mod_Global.GetStringValue(oRow, "PHONE_WORK")
            Me.m_FAX = mod_Global.GetStringValue(oRow, "PHONE_FAX")
            Me.m_Email = mod_Global.GetStringValue(oRow, "EMAIL")
            Me.m_EmailAlternative = mod_Global.GetStringValue(oRow, "EMAIL2")
            Me.m_Street = mod_Global.GetStringValue(oRow, "PRIMARY_ADDRESS_STREET")
            Me.m_ZIP = mod_Global.GetStringValue(oRow, "PRIMARY_ADDRESS_POSTALCODE")
            Me.m_Town = mod_Global.GetStringValue(oRow, "PRIMARY_ADDRESS_CITY")
            Me.m_Country = mod_Global.GetStringValue(oRow, "PRIMARY_ADDRESS_COUNTRY")
            Me.m_Description = mod_Global.GetStringValue(oRow, "DESCRIPTION")
            Me.m_CompanyName = mod_Global.GetStringValue(oRow, "CompanyName")
            Me.m_CompanyID = mod_Global.GetValue(oRow, "COMPANY_ID")
            ' From here on values go through the property setters, whereas the lines above write
            ' the backing fields directly; both reach the same fields.
            IS_PRIVATE = mod_Global.GetValue(oRow, "IS_PRIVATE")
            ' The SEX value is read twice, once to test for Nothing and once converted to Boolean,
            ' so a present value that cannot convert to Boolean makes the cast throw.
            If (mod_Global.GetValue(oRow, "SEX") Is Nothing) Then
                SEX = -1
            Else
                If mod_Global.GetValue(oRow, "SEX") Then
                    SEX = 1
                Else
                    SEX = 0
                End If
            End If
            Me.PersonRole = mod_Global.GetStringValue(oRow, "PERSON_ROLE")

            Me.OIB = mod_Global.GetStringValue(oRow, "OIB")

            ' ACTION, CONTACT_IMAGE and the USER_ASSIGNED columns use GetValue, not
            ' GetStringValue, so their raw values are converted implicitly to the property types.
            Me.AKCIJA = mod_Global.GetValue(oRow, "ACTION")
            Me.Image = mod_Global.GetValue(oRow, "CONTACT_IMAGE")

            Me.USER_ASSIGNED = mod_Global.GetValue(oRow, "USER_ASSIGNED_TO")
            Me.USER_ASSIGNED_ID = mod_Global.GetValue(oRow, "USER_ASSIGNED_TO_ID")

            Me.OPCINA = mod_Global.GetStringValue(oRow, "OPCINA")
            Me.ZUPANIJA = mod_Global.GetStringValue(oRow, "ZUPANIJA")
            Me.KOTAR = mod_Global.GetStringValue(oRow, "KOTAR")
            Me.BirthdayPlace = mod_Global.GetStringValue(oRow, "BIRTH_PLACE")
            Me.Citizenship = mod_Global.GetStringValue(oRow, "CITIZENSHIP")
            ' The GDPR flag arrives as a string and is converted to Boolean implicitly; text such
            ' as True or False converts, while other text makes the cast throw and fails the whole
            ' load.
            Me.CONTACT_IS_GDPR = mod_Global.GetStringValue(oRow, "CONTACT_IS_GDPR")
            Me.COUNTRY_SIFRA = mod_Global.GetStringValue(oRow, "DRZ_CODE")

            ' Cleared last, so a row that loads fully starts unchanged; if any earlier mapping
            ' throws, IS_CHANGED keeps its prior value.
            Me.IS_CHANGED = False
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub


    ''' <summary>
    ''' Loads a stored contact: the first row of the first table returned by
    ''' BASE_GetContactByContactID fills the object, and that table is kept in DT_CONTACT_DATA.
    ''' </summary>
    Public Sub New(ByVal Contact_ID As Guid)
        ' Only this constructor sets m_objContact. On instances made any other way it is Nothing
        ' until DeleteContact creates it.
        m_objContact = New DAL_DB_BASE_MODUL(G_ConString)

        Try
            m_dsContact = m_objContact.BASE_GetContactByContactID(Contact_ID)

            If m_dsContact.Tables(0).Rows.Count > 0 Then


                If m_dsContact.Tables.Count > 0 Then
                    Me.DT_CONTACT_DATA = m_dsContact.Tables(0)
                End If

                Me.SetRow(m_dsContact.Tables(0).Rows(0))
            Else
                ' An unknown ID is treated as an error; the Catch below logs it and it reaches the
                ' caller as an exception, so a successfully built instance always holds a loaded
                ' row.
                Throw New Exception("Ne postoji kontakt!")

            End If

        Catch ex As Exception
            ' Logs the full exception text, including the stack, before rethrowing, because the
            ' rethrown exception keeps only the message and the inner exception.
            mod_Log.ErrorFileWrite(ex.ToString)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Returns whatever value BASE_DeleteContact yields; Delete makes the same call but discards
    ''' that value.
    ''' </summary>
    Public Function DeleteContact() As Integer
        Try
            ' Uses the DAL set by the Guid constructor, creating it when another constructor was used.
            If m_objContact Is Nothing Then m_objContact = New DAL_DB_BASE_MODUL(G_ConString)
            Return m_objContact.BASE_DeleteContact(Me.Contact_ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Builds the contact's document folder and creates it when missing. Example: with
    ''' BASE_COMPANY_DOCUMENTS set to D:\Docs and the company-name flag on, FamilyName F and
    ''' FIRST_NAME N give D:\Docs\F N_ followed by the Guid.
    ''' </summary>
    Public Function GetDocumentPath() As String
        Dim sPath As String = ""

        Try

            'test da li je definirana putanj za dokumente 
            If G_Postavke_DB.BASE_COMPANY_DOCUMENTS.Trim <> "" Then
                sPath = G_Postavke_DB.BASE_COMPANY_DOCUMENTS.Trim
                If sPath.EndsWith("\") = False Then sPath += "\"
            ElseIf G_Postavke_DB.TELRAVO_PATH.Trim <> "" Then
                sPath = G_Postavke_DB.TELRAVO_PATH.Trim

                ' The fallback root gets a FIRME subfolder with exactly one backslash before it,
                ' so C:\App and C:\App\ both become C:\App\FIRME\.
                If sPath.EndsWith("\") = False Then
                    sPath += "\FIRME\"
                Else
                    sPath += "FIRME\"
                End If

            Else
                Return ""
            End If

            'ADD COMPANY NAME TO FOLDER NAME
            If G_Postavke_DB.BASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME = True Then
                ' Characters that are illegal in file names are removed before the name prefixes
                ' the Guid; the Guid alone keeps apart the folders of contacts with the same name.
                sPath = sPath + mod_Functions.RemoveFileIlegalCharacters(Me.GetContactFoolName) + "_"
            End If

            sPath += Me.Contact_ID.ToString

            If DirectoryExists(sPath) = False Then
                Dim result As ResultStruct = CreateDirectory(sPath)
                ' On failure the error message is shown and an empty path is returned.
                If result.iCodeID = -1 Then
                    MessageBox.Show(result.sMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return ""
                End If
            End If

            Return sPath
        Catch ex As Exception
            ' After an exception the path built up to the failing step is returned.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        Return sPath
    End Function

    ''' <summary>
    ''' Family name first, then first name, trimmed; VB treats a Nothing string as empty when
    ''' concatenating, so a family name Q with no first name gives Q without a trailing space. Any
    ''' exception is swallowed and yields an empty string.
    ''' </summary>
    Public Function GetContactFoolName() As String
        Dim sNaziv As String = ""

        Try
            sNaziv = Me.FamilyName + " " + Me.FIRST_NAME
            sNaziv = sNaziv.Trim
        Catch ex As Exception
        End Try

        Return sNaziv
    End Function

    ''' <summary>
    ''' Joins the mobile, home and work numbers into one string, separated by a semicolon and then a
    ''' comma, and lets Mod_SMS.GetValidMobiles choose from it. By default no country prefix is
    ''' requested and bOnlyCroatian is True. SEND_SMS uses the keys of the returned table as phone
    ''' numbers.
    ''' </summary>
    Public Function GetContact_MobilePhone(Optional bWithCountryPrefix As Boolean = False, Optional bOnlyCroatian As Boolean = True) As Hashtable
        GetContact_MobilePhone = Mod_SMS.GetValidMobiles(Me.PhoneMobile + ";" + Me.PhoneHome + "," + Me.PhoneWork, bWithCountryPrefix, bOnlyCroatian)
    End Function
End Class
