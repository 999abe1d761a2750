' Maps membership-type and membership-card database rows onto in-memory objects and sends changes
' back through the DAL_DB_CLANARINE data layer. MEM_ClanarinaTip holds one type row, filled either
' from a row handed to it or by looking up its ID. MEM_MembershipCard wraps one card row, which
' also carries joined contact, company and type columns. Every database method builds a new data
' layer object from mod_Global.G_ConString, so no connection object is shared between calls. The
' card reloads itself after insert, update and validity sync so its fields match what the database
' stored; the type object does not reload.
Imports DRATATO
Imports DRATATO.mod_Global

''' <summary>
''' Public fields mirror MTY_ columns plus the article name; ID must be set before Refresh, Update
''' or Delete, and Insert overwrites it with the value the data layer returns.
''' </summary>
Public Class MEM_ClanarinaTip    'tble: MEM_Membership TYpe
    ''' <summary>
    ''' Replaced by a new data layer object at the start of every database method, so it only ever
    ''' holds the one from the latest call.
    ''' </summary>
    Private m_oDB As DAL_DB_CLANARINE
    Public ID As Integer
    Public NAZIV As String
    Public IZNOS As Double

    Public ARTIKL_ID As Integer
    Public ARTIKL As String
    Public TRAJANJE As Double
    Public BROJ_DOLAZAKA As Double
    Public HOUR_START As Date
    Public HOUR_STOP As Date


    Public PREFIX As String


    ''' <summary>
    ''' Loads only the first matching row; when none matches, the fields keep their previous values
    ''' and no error is raised, unlike the card's Refresh.
    ''' </summary>
    Public Sub Refresh()
        m_oDB = New DAL_DB_CLANARINE(mod_Global.G_ConString)
        Try
            Dim istorija As DataTable = m_oDB.MEM_MEMBERSHIPTYPES_GetByID(Me.ID)
            If istorija.Rows.Count > 0 Then
                LoadRowData(istorija.Rows(0))
            End If

        Catch ex As Exception
            ' The new exception keeps the caught message and its InnerException, so callers see a
            ' plain System.Exception whatever the data layer raised.
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Each field takes GetValue's result directly, so the column values must convert to the
    ''' field's type (Double for amounts and counts, Date for the hours); only PREFIX goes through
    ''' GetStringValue.
    ''' </summary>
    Public Sub LoadRowData(oRow As DataRow)
        Try
            Me.ID = GetValue(oRow, "MTY_ID")
            Me.NAZIV = GetValue(oRow, "MTY_NAZIV")
            Me.IZNOS = GetValue(oRow, "MTY_IZNOS")

            Me.TRAJANJE = GetValue(oRow, "MTY_DURATION")
            Me.BROJ_DOLAZAKA = GetValue(oRow, "MTY_VISITS_COUNT")

            Me.ARTIKL_ID = GetValue(oRow, "MTY_ARTICAL_ID")
            ' This column is read from the same row as the MTY_ columns, so any row passed in must
            ' carry it too.
            Me.ARTIKL = GetValue(oRow, "ART_NAZIV")

            Me.HOUR_START = GetValue(oRow, "MTY_TIME_START")
            Me.HOUR_STOP = GetValue(oRow, "MTY_TIME_STOP")

            Me.PREFIX = GetStringValue(oRow, "MTY_PREFIX")


        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' ID is set first because Refresh looks the row up by Me.ID.
    ''' </summary>
    Public Sub New(iID As Integer)
        ID = iID
        Refresh()
    End Sub

    ''' <summary>
    ''' Builds the object from an already fetched row without touching the database, e.g. one per
    ''' row of a list query.
    ''' </summary>
    Public Sub New(ByVal oRow As DataRow)
        LoadRowData(oRow)
    End Sub


    ''' <summary>
    ''' Leaves every field at its default, so ID stays 0 until set or assigned by Insert.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub Insert()
        m_oDB = New DAL_DB_CLANARINE(G_ConString)
        Try

            ' Only ID is taken back from the insert; the other fields keep the values they had
            ' before the call.
            Me.ID = m_oDB.MEM_MEMBERSHIPTYPES_Insert(Me)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        m_oDB = New DAL_DB_CLANARINE(G_ConString)
        Try
            m_oDB.MEM_MEMBERSHIPTYPES_Update(Me)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        m_oDB = New DAL_DB_CLANARINE(G_ConString)
        Try
            ' Removes by ID alone; the in-memory fields stay as they were after the delete.
            m_oDB.MEM_MEMBERSHIPTYPES_Delete(Me.ID)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class



''' <summary>
''' Core card columns sit in private fields behind properties, while extra columns such as contact
''' details, visit counts and sync dates are public fields; Refresh fills both groups from the first
''' returned row.
''' </summary>
Public Class MEM_MembershipCard

    Private m_oDB As DAL_DB_CLANARINE
    Private m_ID As Integer
    Private m_CONTACT_ID As Guid
    Private m_COMPANY_ID As Integer
    Private m_MTY_ID As Integer
    Private m_MTI_ID As Integer
    Private m_IDENTIFICATION As String
    Private m_DATE_VALIDITY As Date
    Private m_DATE_MODIFIED As Date
    Private m_CompanyName As String
    Private m_ContactName As String
    Private m_UserModifiedName As String
    Private m_USER_MODIFIED_ID As Integer
    Private m_DESCRIPTION As String
    Private m_DELETED As Boolean
    Private m_MTY_NAZIV As String 'MEMBERSHIP TYPE
    Private m_MTI_NAZIV As String 'MEMBERSHIP Title
    Private m_IS_ACTIVE As Boolean

    Public IMAGE_CLAN As Byte()
    Public KONTAKT_IME As String
    Public KONTAKT_PREZIME As String
    Public IZNOS As Double
    Public DATE_STARTED As Date
    Public DATE_VALIDITY_LJECNICKI As Date
    Public HAVE_OPTION_1 As Boolean
    Public DATE_SIGNEOUT As Date
    Public KRV_GRUPA As String
    Public KRV_RH As String
    Public ISKAZNICA_DDK As String
    Public ZADNJA_POSJETA As Date
    Public POSJETE_COUNT As Integer
    Public DDK_PRIZNANJE As String
    Public STATUS As String
    Public DATE_VALIDITY_SINC As Date
    Public MEM_DATE_API_RENVORIA_SINC As Date

    Public CONTACT_BIRTHDATE As Date
    Public CONTACT_MOBILE As String
    ''' <summary>
    ''' Holds the whole first table from the last successful Refresh, so callers can read columns
    ''' that are not copied into fields.
    ''' </summary>
    Public dtDATA As DataTable

    Public Property IS_ACTIVE As Boolean
        Get
            Return m_IS_ACTIVE
        End Get
        Set(ByVal value As Boolean)
            m_IS_ACTIVE = value
        End Set
    End Property

    Public Property ID As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal value As Integer)
            m_ID = value
        End Set
    End Property

    Public Property CONTACT_ID As Guid
        Get
            Return m_CONTACT_ID
        End Get
        Set(ByVal value As Guid)
            m_CONTACT_ID = value
        End Set
    End Property

    Public Property COMPANY_ID As Integer
        Get
            Return m_COMPANY_ID
        End Get
        Set(ByVal value As Integer)
            m_COMPANY_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by m_MTY_ID, the membership type key that Refresh loads from MEM_MTY_ID.
    ''' </summary>
    Public Property TYPE_ID As Integer
        Get
            Return m_MTY_ID
        End Get
        Set(ByVal value As Integer)
            m_MTY_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by m_MTI_ID, loaded from MEM_MTI_ID.
    ''' </summary>
    Public Property Title_ID As Integer
        Get
            Return m_MTI_ID
        End Get
        Set(ByVal value As Integer)
            m_MTI_ID = value
        End Set
    End Property

    Public Property USER_MODIFIED_ID As Integer
        Get
            Return m_USER_MODIFIED_ID
        End Get
        Set(ByVal value As Integer)
            m_USER_MODIFIED_ID = value
        End Set
    End Property


    Public Property DATE_VALIDITY As Date
        Get
            Return m_DATE_VALIDITY
        End Get
        Set(ByVal value As Date)
            m_DATE_VALIDITY = value
        End Set
    End Property

    Public Property DATE_MODIFIED As Date
        Get
            Return m_DATE_MODIFIED
        End Get
        Set(ByVal value As Date)
            m_DATE_MODIFIED = value
        End Set
    End Property

    Public Property IDENTIFICATION As String
        Get
            Return m_IDENTIFICATION
        End Get
        Set(ByVal value As String)
            m_IDENTIFICATION = value
        End Set
    End Property

    Public Property CompanyName As String
        Get
            Return m_CompanyName
        End Get
        Set(ByVal value As String)
            m_CompanyName = value
        End Set
    End Property

    Public Property ContactName As String
        Get
            Return m_ContactName
        End Get
        Set(ByVal value As String)
            m_ContactName = value
        End Set
    End Property

    Public Property UserModifiedName As String
        Get
            Return m_UserModifiedName
        End Get
        Set(ByVal value As String)
            m_UserModifiedName = value
        End Set
    End Property

    Public Property DESCRIPTION As String
        Get
            Return m_DESCRIPTION
        End Get
        Set(ByVal value As String)
            m_DESCRIPTION = value
        End Set
    End Property


    ''' <summary>
    ''' Returns the type name held in m_MTY_NAZIV, not an ID; TYPE_ID holds the key.
    ''' </summary>
    Public Property TYPE As String
        Get
            Return m_MTY_NAZIV
        End Get
        Set(ByVal value As String)
            m_MTY_NAZIV = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the name held in m_MTI_NAZIV, the counterpart of Title_ID.
    ''' </summary>
    Public Property GRUPA As String
        Get
            Return m_MTI_NAZIV
        End Get
        Set(ByVal value As String)
            m_MTI_NAZIV = value
        End Set
    End Property

    Public Property DELETED As Boolean
        Get
            Return m_DELETED
        End Get
        Set(ByVal value As Boolean)
            m_DELETED = value
        End Set
    End Property

    ''' <summary>
    ''' Loads at once, so constructing with an ID that has no row raises an exception.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub

    ''' <summary>
    ''' A new unsaved card starts active; every other field keeps its default until set.
    ''' </summary>
    Public Sub New()
        IS_ACTIVE = True
    End Sub

    Public Sub Refresh()
        m_oDB = New DAL_DB_CLANARINE(mod_Global.G_ConString)
        Try
            Dim ds As DataSet = m_oDB.MEM_MEMBERSHIP_GetByID(Me.ID)
            ' Only the first table of the dataset and its first row are used.
            If ds.Tables(0).Rows.Count > 0 Then

                Me.dtDATA = ds.Tables(0)

                ID = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_ID")
                ' CType is needed because the contact key is a Guid rather than a number or
                ' string.
                CONTACT_ID = CType(GetValue(ds.Tables(0).Rows(0), "MEM_CONTACT_ID"), Guid)
                COMPANY_ID = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_COMPANY_ID")
                TYPE_ID = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_MTY_ID")
                Title_ID = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_MTI_ID")
                IDENTIFICATION = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_IDENTIFICATION")
                DATE_VALIDITY = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_DATE_VALIDITY")
                DATE_MODIFIED = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_DATE_MODIFIED")
                USER_MODIFIED_ID = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_USER_MODIFIED_ID")
                DESCRIPTION = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_DESCRIPTION")
                DELETED = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_DELETED")
                TYPE = mod_Global.GetValue(ds.Tables(0).Rows(0), "MTY_NAZIV")
                GRUPA = mod_Global.GetValue(ds.Tables(0).Rows(0), "MTI_NAZIV")

                ' These three names come from joined columns and are refreshed from the database
                ' on each load.
                ContactName = mod_Global.GetValue(ds.Tables(0).Rows(0), "ContactName")
                CompanyName = mod_Global.GetValue(ds.Tables(0).Rows(0), "CompanyName")
                UserModifiedName = mod_Global.GetValue(ds.Tables(0).Rows(0), "KORISNIK_PROMJENIO")

                IS_ACTIVE = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_IS_ACTIVE")
                IMAGE_CLAN = mod_Global.GetValue(ds.Tables(0).Rows(0), "CONTACT_IMAGE")
                KONTAKT_IME = mod_Global.GetValue(ds.Tables(0).Rows(0), "FIRST_NAME")
                KONTAKT_PREZIME = mod_Global.GetValue(ds.Tables(0).Rows(0), "LAST_NAME")
                IZNOS = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_IZNOS")
                DATE_STARTED = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_DATE_STARTED")
                HAVE_OPTION_1 = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_HAVE_OPTION_1")
                DATE_VALIDITY_LJECNICKI = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_DATE_VALIDITY_LJECNICKI")
                DATE_SIGNEOUT = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_DATE_SIGNEOUT")


                DATE_STARTED = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_DATE_STARTED")
                HAVE_OPTION_1 = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_HAVE_OPTION_1")
                KRV_GRUPA = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_KRVNA_GRUPA")
                KRV_RH = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_RH_FAKTOR")
                ISKAZNICA_DDK = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_BR_ISKAZNICE_DDK")
                ZADNJA_POSJETA = mod_Global.GetValue(ds.Tables(0).Rows(0), "ZADNJA_POSJETA")
                POSJETE_COUNT = mod_Global.GetValue(ds.Tables(0).Rows(0), "POSJETE_COUNT")
                DDK_PRIZNANJE = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_DDK_PRIZNANJE")
                STATUS = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_STATUS")
                DATE_VALIDITY_SINC = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_DATE_VALIDITY_SINC")
                MEM_DATE_API_RENVORIA_SINC = mod_Global.GetValue(ds.Tables(0).Rows(0), "MEM_DATE_API_RENVORIA_SINC")

                CONTACT_BIRTHDATE = mod_Global.GetValue(ds.Tables(0).Rows(0), "BIRTHDATE")
                ' The mobile number is the only card column read through GetStringValue.
                CONTACT_MOBILE = mod_Global.GetStringValue(ds.Tables(0).Rows(0), "PHONE_MOBILE")

            Else
                ' A missing card is treated as an error, so it passes through the catch below, is
                ' shown to the user and then rethrown.
                Throw New System.Exception("Nema ISKAZNICE!")

            End If

        Catch ex As Exception
            ' Every failure inside Refresh is shown to the user before being rethrown, including
            ' those reached through Insert, Update and UpdateDateValidity_SYNC.
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Insert()
        Dim oDB As New DAL_DB_CLANARINE(mod_Global.G_ConString)
        Try
            ' The returned key becomes ID, and the following Refresh reloads the joined names and
            ' computed columns for it; if no row is found for that ID, Refresh throws and the
            ' insert reports failure.
            Me.ID = oDB.MEM_Insert_MEMBERSHIP(Me)
            Refresh()
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim oDB As New DAL_DB_CLANARINE(mod_Global.G_ConString)
        Try
            ' The whole object is passed to the data layer, then Refresh replaces the fields with
            ' the stored values.
            oDB.MEM_Update_MEMBERSHIP(Me)
            Refresh()
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim oDB As New DAL_DB_CLANARINE(mod_Global.G_ConString)
        Try
            ' A result of -1 means the data layer refused the delete; the user gets an information
            ' box and no exception is raised, so callers cannot tell from the call whether the row
            ' was removed.
            Dim IRESULT As Integer = oDB.MEM_Delete_MEMBERSHIP(Me.ID)
            If (IRESULT = -1) Then
                MessageBox.Show(DRATATO.Mod_Main.GetErrorMessage("Dozvoljeno je brisanje samo zadnjeg unosa!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the sync date, this card's ID and the flag to the data layer; the flag decides which
    ''' sync column is written there.
    ''' </summary>
    Public Sub UpdateDateValidity_SYNC(DATE_TO_SINC As Date, _IS_API_RENVORIA_SINC As Boolean)
        Dim oDB As New DAL_DB_CLANARINE(mod_Global.G_ConString)
        Try
            oDB.MEM_MEMBERSHIP_Update_DATE_VALIDITY_SINC(DATE_TO_SINC, Me.ID, _IS_API_RENVORIA_SINC)
            ' This reload brings DATE_VALIDITY_SINC and MEM_DATE_API_RENVORIA_SINC back from the
            ' database after the data layer call.
            Refresh()
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
