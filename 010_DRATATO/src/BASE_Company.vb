' Wraps access to the Google Contacts API and defines three small data classes used elsewhere in
' the program. GOOGLE_API gets an OAuth2 token interactively: it opens the consent page in a
' browser and waits for the user to paste the returned code into a dialog. Each contact operation
' then builds RequestSettings from that shared token under the application name "PRODUX". The
' operations count, batch-delete or create contacts whose Location contains "PRODUX".
' BASE_SincResult and BASE_Site only hold values, and BASE_Site copies them from grid or data
' rows. BASE_TAX loads one tax row by ID through DAL_DB_BASE_MODUL and passes itself back for
' insert, update and delete, creating and disposing a fresh data-access object on every call.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports Google.GData.Client
Imports Google.GData.Contacts
Imports Google.Contacts
Imports System.Net.Mail
Imports Google.GData.Extensions
Imports System.Web.Script.Serialization


''' <summary>
''' Client for the default user's contacts and groups; every public operation depends on M_OA2
''' holding a valid token, which GetAutorization supplies and the operations renew when TokenExpiry
''' is earlier than Now.
''' </summary>
Public Class GOOGLE_API
    Private M_USERNAME As String
    Private M_PASSWORD As String
    ''' <summary>
    ''' Put in front of the full name of every contact built by CreateProduxContact; as a String
    ''' field it starts as Nothing, which VB concatenation treats as empty text.
    ''' </summary>
    Private M_PREFIX As String
    ''' <summary>
    ''' OAuth2 state shared by all methods; GetAutorization replaces it with a new instance each
    ''' time, so earlier tokens are dropped rather than refreshed.
    ''' </summary>
    Public M_OA2 As OAuth2Parameters
    ''' <summary>
    ''' Authorization runs as soon as the object is created, so construction opens a browser and
    ''' blocks on a modal dialog until the user answers it.
    ''' </summary>
    Public Sub New()
        Call GetAutorization()
    End Sub
    ''' <summary>
    ''' Inserts a new contact group titled sNaziv into the default user's groups feed; failures are
    ''' shown to the user instead of being returned, so callers cannot tell whether the group was
    ''' created.
    ''' </summary>
    Public Sub CreateGroup(ByVal sNaziv As String)
        Try
            If M_OA2 Is Nothing Or M_OA2.TokenExpiry < Now Then Call GetAutorization()
            Dim rs As New Google.GData.Client.RequestSettings("PRODUX", M_OA2)
            Dim cr As New Google.Contacts.ContactsRequest(rs)
            Dim oGrupa As New Google.Contacts.Group()
            oGrupa.Title = sNaziv
            Dim newGroup = cr.Insert(New Uri("https://www.google.com/m8/feeds/groups/default/full"), oGrupa)
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Finds every contact whose Location contains "PRODUX" and deletes them through batch requests
    ''' instead of one request per contact.
    ''' </summary>
    Public Sub DeleteProduxContacts()


        Try
            If M_OA2 Is Nothing Or M_OA2.TokenExpiry < Now Then Call GetAutorization()
            Dim rs As New Google.GData.Client.RequestSettings("PRODUX", M_OA2)
            Dim request As New Google.Contacts.ContactsRequest(rs)
            Dim postUri As New Uri("https://www.google.com/m8/feeds/contacts/default/full")
            Dim query As New ContactsQuery(ContactsQuery.CreateContactsUri("default"))
            ' With AutoPaging on, the feed follows next-page links, so Entries yields every
            ' contact and not only the first page.
            rs.AutoPaging = True


            Dim oFeed As Feed(Of Contact) = request.GetContacts()

            Dim counter As Integer = 0
            Dim oCList As New List(Of Contact)
            ' The loop runs over a list built once from the entries, so reassigning oFeed inside
            ' the loop does not change which contacts are visited.
            For Each c As Contact In New List(Of Contact)(oFeed.Entries)
                Dim sLocacija As String
                ' A missing Location becomes empty text so IndexOf can run; the match is a
                ' case-sensitive substring test, so "PRODUX old" matches but "produx" does not.
                If c.Location Is Nothing Then sLocacija = "" Else sLocacija = c.Location
                If sLocacija.IndexOf("PRODUX") > -1 Then
                    ' Each entry gets its batch Id from the running counter, which keeps Ids
                    ' unique within one batch, and is marked as a delete operation.
                    c.BatchData = New GDataBatchEntryData()
                    c.BatchData.Id = counter.ToString()
                    c.BatchData.Type = GDataBatchOperationType.delete

                    counter = counter + 1
                    oCList.Add(c)   ' add contact to list for later delete

                    ' The counter is raised before this test, so a batch is sent once it holds 31
                    ' entries (Ids "0" to "30").
                    If counter > 30 Then
                        ' Sending with the Default operation type leaves each entry's own
                        ' BatchData.Type (delete) in effect; the target is the batch link of the
                        ' current feed.
                        request.Batch(oCList, New Uri(oFeed.AtomFeed.Batch), GDataBatchOperationType.Default)
                        'new feed
                        oFeed = request.GetContacts()
                        If oFeed.TotalResults = 0 Then
                        End If
                        ' Resetting both the counter and the list makes the next batch start again
                        ' at Id "0" and stops contacts already sent from being resent.
                        counter = 0
                        oCList.Clear()
                    End If
                End If
            Next
            ' Sends the remainder left after the last full batch; for example, 45 matches go out
            ' as 31 inside the loop and 14 here.
            If counter > 0 Then
                request.Batch(oCList, New Uri(oFeed.AtomFeed.Batch), GDataBatchOperationType.Default)
                'new feed
                oFeed = request.GetContacts()
                If oFeed.TotalResults = 0 Then
                End If
            End If

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the installed-application OAuth2 flow: it builds the consent URL, opens it with the
    ''' system's default handler, reads the pasted code and exchanges it for a token stored in
    ''' M_OA2.
    ''' </summary>
    Public Sub GetAutorization()

        Try
            M_OA2 = New OAuth2Parameters()
            M_OA2.ClientId = "YOUR_CLIENT_ID.apps.googleusercontent.com"
            M_OA2.ClientSecret = "YOUR_CLIENT_SECRET"
            ' The out-of-band redirect makes Google show the access code in the browser page
            ' instead of redirecting, which is why the code has to be typed or pasted into the
            ' dialog.
            M_OA2.RedirectUri = "urn:ietf:wg:oauth:2.0:oob"
            ' The scope covers the Contacts feed that every request in this class uses.
            M_OA2.Scope = "https://www.google.com/m8/feeds/ "
            Dim authorizationUrl As String = OAuthUtil.CreateOAuth2AuthorizationUrl(M_OA2)
            System.Diagnostics.Process.Start(authorizationUrl)

            ' The dialog is the only way the access code reaches M_OA2; TopMost keeps it above the
            ' browser window that has just been opened.
            Dim oFrmCode As New frm_HELP_EditTxt_ORIG("", False, "Unesite pristupni kod ", 500, False, True, False)
            oFrmCode.TopMost = True
            ' If the dialog is not confirmed, no access code is set before the token exchange
            ' below is attempted.
            If oFrmCode.ShowDialog() = DialogResult.OK Then M_OA2.AccessCode = oFrmCode.txtIMPUT.Text.Trim

            ' Exchanges the access code for an access token, filling AccessToken and TokenExpiry
            ' in M_OA2, which later expiry checks read.
            OAuthUtil.GetAccessToken(M_OA2)
            Dim token As String = M_OA2.AccessToken
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Counts contacts whose Location contains "PRODUX", using the same substring test as
    ''' DeleteProduxContacts; if an error occurs, the message is shown and the count reached so far
    ''' is returned, which is 0 when the failure happens before the loop.
    ''' </summary>
    Public Function GetProduxContactNumber() As Integer
        Dim cnt As Integer


        Try
            ' The null check and the expiry check are separate branches, so TokenExpiry is read
            ' only when M_OA2 exists.
            If M_OA2 Is Nothing Then
                Call GetAutorization()
            ElseIf M_OA2.TokenExpiry < Now Then
                Call GetAutorization()
            End If

            Dim rs As New Google.GData.Client.RequestSettings("PRODUX", M_OA2)
            rs.AutoPaging = True
            Dim request As New Google.Contacts.ContactsRequest(rs)

            Dim oFeed As Feed(Of Contact) = request.GetContacts()

            cnt = 0
            Dim oCList As New List(Of Contact)
            For Each c As Contact In oFeed.Entries
                Dim sLocacija As String
                If c.Location Is Nothing Then
                    sLocacija = ""
                Else
                    sLocacija = c.Location
                End If

                If sLocacija.IndexOf("PRODUX") > -1 Then
                    cnt = cnt + 1
                End If
            Next


        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


        Return cnt
    End Function
    ''' <summary>
    ''' Creates one contact from a row and returns 100 on success or -1 on failure; errors are
    ''' passed back through sERROR_MESSAGE rather than displayed, so the caller decides how to
    ''' report them.
    ''' </summary>
    Public Function CreateProduxContact(ByVal oRow As DataRow, ByRef sERROR_MESSAGE As String) As Integer
        Dim iRESULT As Integer = -1

        Try
            If M_OA2 Is Nothing Then
                Call GetAutorization()
            ElseIf M_OA2.TokenExpiry < Now Then
                Call GetAutorization()
            End If

            Dim rs As New Google.GData.Client.RequestSettings("PRODUX", M_OA2)
            Dim cr As New Google.Contacts.ContactsRequest(rs)

            Dim newContact = New Contact()

            Dim sName As String = mod_Global.GetStringValue(oRow, "CompanyName")
            Dim sKontakt As String = mod_Global.GetStringValue(oRow, "Kontakt")
            Dim sMobile As String = mod_Global.GetStringValue(oRow, "MOBILE")
            Dim sMobile2 As String = mod_Global.GetStringValue(oRow, "MOBILE2")
            Dim sMobile3 As String = mod_Global.GetStringValue(oRow, "MOBILE3")

            ' The name is chosen from the two columns: Kontakt "Office" with CompanyName "North
            ' Depot" gives prefix & "Office - North Depot", CompanyName alone gives prefix &
            ' "North Depot", and Kontakt alone gives prefix & "Office".
            If sName = "" Then
                newContact.Name.FullName = M_PREFIX & sKontakt
            Else
                If sKontakt = "" Then
                    newContact.Name.FullName = M_PREFIX & sName
                Else
                    newContact.Name.FullName = M_PREFIX & sKontakt & " - " & sName
                End If
            End If
            ' This tag is what GetProduxContactNumber and DeleteProduxContacts search for, so
            ' contacts created here are later counted and deleted by them.
            newContact.Location = "PRODUX"


            ' Only the MOBILE column's number is marked primary; when MOBILE is empty, no phone
            ' number on the contact is primary.
            If sMobile <> "" Then
                Dim mobile As New Google.GData.Extensions.PhoneNumber(sMobile)
                mobile.Primary = True
                mobile.Rel = ContactsRelationships.IsMobile
                newContact.Phonenumbers.Add(mobile)
            End If
            If sMobile2 <> "" Then
                Dim mobile2 As New Google.GData.Extensions.PhoneNumber(sMobile2)
                mobile2.Rel = ContactsRelationships.IsMobile
                newContact.Phonenumbers.Add(mobile2)
            End If
            If sMobile3 <> "" Then
                Dim mobile3 As New Google.GData.Extensions.PhoneNumber(sMobile3)
                mobile3.Rel = ContactsRelationships.IsMobile
                newContact.Phonenumbers.Add(mobile3)
            End If
            ' The three phone variables are reused for the PHONE1 to PHONE3 columns, which are
            ' stored as work numbers rather than mobile ones.
            sMobile = GetStringValue(oRow, "PHONE1")
            sMobile2 = GetStringValue(oRow, "PHONE2")
            sMobile3 = GetStringValue(oRow, "PHONE3")

            If sMobile <> "" Then
                Dim mobile As New Google.GData.Extensions.PhoneNumber(sMobile)
                mobile.Rel = ContactsRelationships.IsWork
                newContact.Phonenumbers.Add(mobile)
            End If
            If sMobile2 <> "" Then
                Dim mobile2 As New Google.GData.Extensions.PhoneNumber(sMobile2)
                mobile2.Rel = ContactsRelationships.IsWork
                newContact.Phonenumbers.Add(mobile2)
            End If
            If sMobile3 <> "" Then
                Dim mobile3 As New Google.GData.Extensions.PhoneNumber(sMobile3)
                mobile3.Rel = ContactsRelationships.IsWork
                newContact.Phonenumbers.Add(mobile3)
            End If


            ' MAIL1 becomes the primary work address and MAIL2 a home address; each is added only
            ' when it is not empty.
            Dim sMail1 As String = GetStringValue(oRow, "MAIL1")
            Dim sMail2 As String = GetStringValue(oRow, "MAIL2")

            If sMail1 <> "" Then
                Dim email As New Google.GData.Extensions.EMail(sMail1)
                email.Primary = True
                email.Rel = ContactsRelationships.IsWork
                newContact.Emails.Add(email)
            End If
            If sMail2 <> "" Then
                Dim email2 As New Google.GData.Extensions.EMail(sMail2)
                email2.Rel = ContactsRelationships.IsHome
                newContact.Emails.Add(email2)
            End If


            ' Send the request and receive the response
            Dim postUri As New Uri(ContactsQuery.CreateContactsUri("default"))
            ' Any exception from the insert skips the next line, so iRESULT stays -1.
            Dim entry As Contact = cr.Insert(postUri, newContact)
            iRESULT = 100
        Catch ex As Exception
            ' Only the message text is kept; the result remains -1 to signal failure.
            sERROR_MESSAGE = ex.Message
        End Try
        Return iRESULT
    End Function
End Class
''' <summary>
''' Holds totals, OK, duplicate and error counts, a NAZIV label and error text; the constructor sets
''' the counters to zero and the strings to empty text, so callers can add to them and concatenate
''' without null checks.
''' </summary>
Public Class BASE_SincResult
    Private m_NUM_TOTAL As Integer
    Private m_NUM_OK As Integer
    Private m_NUM_DUPLICATED As Integer
    Private m_NUM_ERROR As Integer
    Private m_NAZIV As String

    Private m_ERROR_STRING As String
    Public Property ERROR_STRING() As String
        Get
            Return Me.m_ERROR_STRING
        End Get
        Set(value As String)
            Me.m_ERROR_STRING = value
        End Set
    End Property
    Public Property NUM_TOTAL() As Integer
        Get
            Return Me.m_NUM_TOTAL
        End Get
        Set(value As Integer)
            Me.m_NUM_TOTAL = value
        End Set
    End Property
    Public Property NUM_OK() As Integer
        Get
            Return Me.m_NUM_OK
        End Get
        Set(value As Integer)
            Me.m_NUM_OK = value
        End Set
    End Property
    Public Property NUM_DUPLICATED() As Integer
        Get
            Return Me.m_NUM_DUPLICATED
        End Get
        Set(value As Integer)
            Me.m_NUM_DUPLICATED = value
        End Set
    End Property
    Public Property NUM_ERROR() As Integer
        Get
            Return Me.m_NUM_ERROR
        End Get
        Set(value As Integer)
            Me.m_NUM_ERROR = value
        End Set
    End Property
    Public Property NAZIV() As String
        Get
            Return Me.m_NAZIV
        End Get
        Set(value As String)
            Me.m_NAZIV = value
        End Set
    End Property
    Public Sub New()
        NUM_TOTAL = 0
        NUM_OK = 0
        NUM_DUPLICATED = 0
        NUM_ERROR = 0
        NAZIV = ""
        ERROR_STRING = ""
    End Sub
End Class
''' <summary>
''' Holds one site's address, contact and audit fields, filled either from a grid row or from a
''' DataRow; neither load path sets ModifiedOn.
''' </summary>
Public Class BASE_Site
    Private dsCompany As DataSet
    Private m_Company_ID As Integer
    Private m_Site_ID As Integer

    'Home fields
    Private m_SiteName As String
    Private m_ADDRES_STREET As String
    Private m_ADDRES_POSTALCODE As String
    Private m_ADDRES_COUNTRY As String
    Private m_ADDRESS_CITY As String
    Private m_EMAIL As String
    Private m_PHONE As String
    Private m_FAX As String
    Private m_WEB As String
    'Summary fields
    Private m_DESCRIPTION As String

    ' System fields
    Private m_CreatedOn As Date
    Private m_ModifiedOn As Date

    Private m_USER_CREATED As System.Guid
    Private m_USER_MODIFIED As System.Guid

    Public Property Site_ID() As Integer
        Get
            Return Me.m_Site_ID
        End Get
        Set(value As Integer)
            Me.m_Site_ID = value
        End Set
    End Property

    Public Property Company_ID() As Integer
        Get
            Return Me.m_Company_ID
        End Get
        Set(value As Integer)
            Me.m_Company_ID = value
        End Set
    End Property

    Public Property SiteName() As String
        Get
            Return Me.m_SiteName
        End Get
        Set(value As String)
            Me.m_SiteName = value
        End Set
    End Property

    Public Property USER_CREATED() As System.Guid
        Get
            Return Me.m_USER_CREATED
        End Get
        Set(value As System.Guid)
            Me.m_USER_CREATED = value
        End Set
    End Property

    Public Property USER_MODIFIED() As System.Guid
        Get
            Return Me.m_USER_MODIFIED
        End Get
        Set(value As System.Guid)
            Me.m_USER_MODIFIED = value
        End Set
    End Property


    Public Property ADDRES_STREET() As String
        Get
            Return Me.m_ADDRES_STREET
        End Get
        Set(value As String)
            Me.m_ADDRES_STREET = value
        End Set
    End Property

    Public Property ADDRES_POSTALCODE() As String
        Get
            Return Me.m_ADDRES_POSTALCODE
        End Get
        Set(value As String)
            Me.m_ADDRES_POSTALCODE = value
        End Set
    End Property

    Public Property ADDRES_COUNTRY() As String
        Get
            Return Me.m_ADDRES_COUNTRY
        End Get
        Set(value As String)
            Me.m_ADDRES_COUNTRY = value
        End Set
    End Property

    Public Property ADDRESS_CITY() As String
        Get
            Return Me.m_ADDRESS_CITY
        End Get
        Set(value As String)
            Me.m_ADDRESS_CITY = value
        End Set
    End Property

    Public Property EMAIL() As String
        Get
            Return Me.m_EMAIL
        End Get
        Set(value As String)
            Me.m_EMAIL = value
        End Set
    End Property

    Public Property PHONE() As String
        Get
            Return Me.m_PHONE
        End Get
        Set(value As String)
            Me.m_PHONE = value
        End Set
    End Property

    Public Property FAX() As String
        Get
            Return Me.m_FAX
        End Get
        Set(value As String)
            Me.m_FAX = value
        End Set
    End Property

    Public Property WEB() As String
        Get
            Return Me.m_WEB
        End Get
        Set(value As String)
            Me.m_WEB = value
        End Set
    End Property

    Public Property DESCRIPTION() As String
        Get
            Return Me.m_DESCRIPTION
        End Get
        Set(value As String)
            Me.m_DESCRIPTION = value
        End Set
    End Property

    Public Property CreatedOn() As DateTime
        Get
            Return m_CreatedOn
        End Get
        Set(value As DateTime)
            m_CreatedOn = value
        End Set
    End Property

    Public Property ModifiedOn() As DateTime
        Get
            Return m_ModifiedOn
        End Get
        Set(value As DateTime)
            m_ModifiedOn = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the grid row's "CompanyID" and "ID" columns, while the DataRow path reads "Company_ID"
    ''' and leaves Site_ID at 0, so the two sources expect different column names.
    ''' </summary>
    Public Sub New(ByVal CompanyRow As Infragistics.Win.UltraWinGrid.UltraGridRow)
        Try
            Me.m_Company_ID = GetValue(CompanyRow, "CompanyID")
            Me.m_Site_ID = GetValue(CompanyRow, "ID")
            Me.m_SiteName = GetValue(CompanyRow, "Name")
            Me.m_USER_CREATED = GetValue(CompanyRow, "USER_CREATED")
            Me.m_USER_MODIFIED = GetValue(CompanyRow, "USER_MODIFIED")

            Me.m_ADDRES_STREET = GetValue(CompanyRow, "ADDRES_STREET")
            Me.m_ADDRES_POSTALCODE = GetValue(CompanyRow, "ADDRES_POSTALCODE")
            Me.m_ADDRES_COUNTRY = GetValue(CompanyRow, "ADDRES_COUNTRY")
            Me.m_ADDRESS_CITY = GetValue(CompanyRow, "ADDRESS_CITY")
            Me.m_EMAIL = GetValue(CompanyRow, "EMAIL")
            Me.m_PHONE = GetValue(CompanyRow, "PHONE")
            Me.m_FAX = GetValue(CompanyRow, "FAX")
            Me.m_WEB = GetValue(CompanyRow, "WEB")
            Me.m_DESCRIPTION = GetValue(CompanyRow, "DESCRIPTION")
            Me.m_CreatedOn = GetValue(CompanyRow, "CreatedOn")
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' After showing the message, it throws a new exception with the same message and the
            ' original's InnerException, so the caller still sees that construction failed.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
    ''' <summary>
    ''' Unlike the grid-row constructor, a load failure here is only shown and not rethrown, so the
    ''' object can come back partly filled.
    ''' </summary>
    Public Sub New(ByVal CompanyRow As DataRow)
        Try
            Call LoadCompanyObject(CompanyRow)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Public so an existing object can be reloaded from another row; it has no error handling of
    ''' its own, so a missing column propagates to the caller.
    ''' </summary>
    Public Sub LoadCompanyObject(ByVal CompanyRow As DataRow)
        Me.m_Company_ID = GetValue(CompanyRow, "Company_ID")
        Me.m_SiteName = GetValue(CompanyRow, "Name")
        Me.m_USER_CREATED = GetValue(CompanyRow, "USER_CREATED")
        Me.m_USER_MODIFIED = GetValue(CompanyRow, "USER_MODIFIED")
        Me.m_ADDRES_STREET = GetValue(CompanyRow, "ADDRES_STREET")
        Me.m_ADDRES_POSTALCODE = GetValue(CompanyRow, "ADDRES_POSTALCODE")
        Me.m_ADDRES_COUNTRY = GetValue(CompanyRow, "ADDRES_COUNTRY")
        Me.m_ADDRESS_CITY = GetValue(CompanyRow, "ADDRESS_CITY")
        Me.m_EMAIL = GetValue(CompanyRow, "EMAIL")
        Me.m_PHONE = GetValue(CompanyRow, "PHONE")
        Me.m_FAX = GetValue(CompanyRow, "FAX")
        Me.m_WEB = GetValue(CompanyRow, "WEB")
        Me.m_DESCRIPTION = GetValue(CompanyRow, "DESCRIPTION")
        Me.m_CreatedOn = GetValue(CompanyRow, "CreatedOn")
    End Sub

    Public Function GetCompanyBusiness() As DataSet
        Dim ds As New DataSet
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return ds

    End Function

    Public Function GetCompanyNotes() As DataSet

        Dim ds As New DataSet
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        Return ds
    End Function


End Class
''' <summary>
''' Public fields mirror one tax row: IZNOS_PDV comes from TAX_VALUE and IZNOS_PNP from
''' TAX_PNP_VALUE, and Insert and Update hand the whole object to the data layer.
''' </summary>
Public Class BASE_TAX
    Public ID As Integer
    Public IS_VALID As Boolean
    Public IZNOS_PDV As Double
    Public IZNOS_PNP As Double
    Public TAX_IS_PP_MARZA As Boolean
    Public TAX_NAME As String
    Public TAX_IS_PDV_TARIFA As Boolean
    Public TAX_IS_OSLOBODJENJE As Boolean
    Public TAX_IS_PROLAZNA_STAVKA As Boolean
    Public TAX_NE_PODLJEZE_PDV As Boolean
    Public TAX_OPIS As String

    ''' <summary>
    ''' Reloads the fields from the database using the current ID; when no row matches, every field
    ''' keeps its previous value, and only the first returned row is read.
    ''' </summary>
    Public Sub Refresh()
        Dim x_DB As DAL_DB_BASE_MODUL = New DAL_DB_BASE_MODUL(G_ConString)
        Try
            Dim odt_Taxes As DataTable
            odt_Taxes = x_DB.BASE_TAXES_GetByID(ID)
            If odt_Taxes.Rows.Count > 0 Then
                ' ID is overwritten with the stored TAX_ID, so after a successful load it matches
                ' the database row.
                ID = GetValue(odt_Taxes.Rows(0), "TAX_ID")
                IS_VALID = GetValue(odt_Taxes.Rows(0), "TAX_IS_VALID")
                IZNOS_PDV = GetValue(odt_Taxes.Rows(0), "TAX_VALUE")
                TAX_IS_PP_MARZA = GetValue(odt_Taxes.Rows(0), "TAX_IS_PP_MARZA")
                TAX_NAME = GetValue(odt_Taxes.Rows(0), "TAX_NAME")
                IZNOS_PNP = GetValue(odt_Taxes.Rows(0), "TAX_PNP_VALUE")
                TAX_IS_PDV_TARIFA = GetValue(odt_Taxes.Rows(0), "TAX_IS_PDV_TARIFA")
                TAX_IS_OSLOBODJENJE = GetValue(odt_Taxes.Rows(0), "TAX_IS_OSLOBODJENJE")
                TAX_IS_PROLAZNA_STAVKA = GetValue(odt_Taxes.Rows(0), "TAX_IS_PROLAZNA_STAVKA")
                TAX_NE_PODLJEZE_PDV = GetValue(odt_Taxes.Rows(0), "TAX_NE_PODLJEZE_PDV")
                TAX_OPIS = GetStringValue(odt_Taxes.Rows(0), "TAX_OPIS")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The error is shown and then thrown again, so a constructor that calls Refresh also
            ' fails; the Finally block below still disposes the data-access object.
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            x_DB.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Loading happens at construction, so this constructor needs a working database and raises any
    ''' load error to the caller.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub
    ''' <summary>
    ''' Builds an empty tax object whose fields are filled by the caller before Insert.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Each write opens its own DAL_DB_BASE_MODUL and disposes it in Finally, whether or not the
    ''' call throws.
    ''' </summary>
    Public Sub Insert()
        Dim x_DB As DAL_DB_BASE_MODUL = New DAL_DB_BASE_MODUL(G_ConString)
        Try
            x_DB.BASE_TAXES_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            x_DB.Dispose()
        End Try
    End Sub
    Public Sub Update()
        Dim x_DB As DAL_DB_BASE_MODUL = New DAL_DB_BASE_MODUL(G_ConString)
        Try
            x_DB.BASE_TAXES_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            x_DB.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Deletion uses only ID, so the other fields do not need to be loaded first.
    ''' </summary>
    Public Sub Delete()
        Dim x_DB As DAL_DB_BASE_MODUL = New DAL_DB_BASE_MODUL(G_ConString)
        Try
            x_DB.BASE_TAXES_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            x_DB.Dispose()
        End Try
    End Sub

End Class
