' Wraps one PN_PUTNINALOG record and its two child tables, loading and saving them through
' DAL_DB_PUTNI_NALOZI with the global connection string G_ConString. Refresh is the single load
' path. It looks up the record whose key is in ID and copies the header row's columns into the
' properties. It then keeps the second and third result tables and builds three filtered views
' over the third. The ID constructor, Insert, Update and DuplicateTrosak all end with Refresh, so
' afterwards the object holds what the database returned rather than what was assigned. Every
' database method re-raises its failure as a new Exception with the original message.
Imports DRATATO
Imports DRATATO.mod_Global

Public Class PN_PutniNalog
    Private m_ID As Integer
    Private m_LABELA As String
    Private m_COMPANY_ID As Integer
    Private m_COMPANY_NAME As String
    Private m_CONTACT_ID As Guid
    Private m_CONTACT_NAME As String
    Private m_DATE_CREATED As Date
    Private m_DATE_PUTNI_NALOG As Date
    Private m_DATE_OBRADE As Date
    Private m_DNEVNICA As Double
    Private m_DURATION As Double
    Private m_BL_ID_STORNED As Integer
    Private m_BL_ID_STORNED_BY As Integer
    Private m_ODREDISTE As String
    Private m_STATUS_ID As Integer
    Private m_STATUS As String
    Private m_USR_ID_CREATED As Integer
    Private m_USER_CREATED As String
    Private m_VOZILO As String
    Private m_VOZILO_ID As Integer
    ''' <summary>
    ''' A public field, not a property. It is filled from RES_IS_PRIVAT on each Refresh that finds
    ''' the record.
    ''' </summary>
    Public VOZILO_IS_PRIVAT As Boolean

    Private m_TROSAK_TERETI As String
    Private m_ZADATAK As String
    Private m_IZVJESTAJ As String



    Private m_TIP As String
    Private m_TIP_ID As Integer
    ''' <summary>
    ''' Set from the third result table of the load. dvDnev, dvPut and dvOstalo are built over the
    ''' table held at that moment, so assigning a new table through the property does not rebind
    ''' them.
    ''' </summary>
    Private m_dtTrosak As DataTable
    Private m_dtAkontacija As DataTable
    ''' <summary>
    ''' Set only by Refresh, and Nothing on an object whose load never found a row. Each is a live
    ''' DataView over dtTrosak filtered on PNT_TIP_ID, so rows added to or edited in dtTrosak show
    ''' up in the matching view.
    ''' </summary>
    Public dvDnev As DataView
    Public dvPut As DataView
    Public dvOstalo As DataView
    Public PN_DESCRIPTION As String
    Public PN_DATE_ISPLATA As DateTime
    Public Property dtAkontacija() As DataTable
        Get
            Return m_dtAkontacija
        End Get
        Set(ByVal value As DataTable)
            m_dtAkontacija = value
        End Set
    End Property

    Public Property dtTrosak() As DataTable
        Get
            Return m_dtTrosak
        End Get
        Set(ByVal value As DataTable)
            m_dtTrosak = value
        End Set
    End Property

    Public Property TIP() As String
        Get
            Return m_TIP
        End Get
        Set(ByVal value As String)
            m_TIP = value
        End Set
    End Property
    Public Property TIP_ID() As Integer
        Get
            Return m_TIP_ID
        End Get
        Set(ByVal value As Integer)
            m_TIP_ID = value
        End Set
    End Property
    Public Property LABELA() As String
        Get
            Return m_LABELA
        End Get
        Set(ByVal value As String)
            m_LABELA = value
        End Set
    End Property
    Public Property VOZILO_ID() As Integer
        Get
            Return m_VOZILO_ID
        End Get
        Set(ByVal value As Integer)
            m_VOZILO_ID = value
        End Set
    End Property

    Public Property DURATION() As Double
        Get
            Return m_DURATION
        End Get

        Set(ByVal value As Double)
            m_DURATION = value
        End Set
    End Property
    Public Property IZVJESTAJ() As String
        Get
            Return m_IZVJESTAJ
        End Get
        Set(ByVal Value As String)
            m_IZVJESTAJ = Value
        End Set
    End Property
    Public Property ZADATAK() As String
        Get
            Return m_ZADATAK
        End Get
        Set(ByVal Value As String)
            m_ZADATAK = Value
        End Set
    End Property
    Public Property TROSAK_TERETI() As String
        Get
            Return m_TROSAK_TERETI
        End Get
        Set(ByVal Value As String)
            m_TROSAK_TERETI = Value
        End Set
    End Property

    Public Property USER_CREATED() As String
        Get
            Return m_USER_CREATED
        End Get
        Set(ByVal Value As String)
            m_USER_CREATED = Value
        End Set
    End Property


    Public Property USR_ID_CREATED() As Integer
        Get
            Return m_USR_ID_CREATED
        End Get
        Set(ByVal Value As Integer)
            m_USR_ID_CREATED = Value
        End Set
    End Property

    Public Property ODREDISTE() As String
        Get
            Return m_ODREDISTE
        End Get
        Set(ByVal Value As String)
            m_ODREDISTE = Value
        End Set
    End Property

    Public Property VOZILO() As String
        Get
            Return m_VOZILO
        End Get
        Set(ByVal Value As String)
            m_VOZILO = Value
        End Set
    End Property


    Public Property COMPANY_NAME() As String
        Get
            Return m_COMPANY_NAME
        End Get
        Set(ByVal Value As String)
            m_COMPANY_NAME = Value
        End Set
    End Property

    Public Property COMPANY_ID() As Integer
        Get
            Return m_COMPANY_ID
        End Get
        Set(ByVal Value As Integer)
            m_COMPANY_ID = Value
        End Set
    End Property

    Public Property CONTACT_NAME() As String
        Get
            Return m_CONTACT_NAME
        End Get
        Set(ByVal Value As String)
            m_CONTACT_NAME = Value
        End Set
    End Property
    Public Property CONTACT_ID() As Guid
        Get
            Return m_CONTACT_ID
        End Get
        Set(ByVal Value As Guid)
            m_CONTACT_ID = Value
        End Set
    End Property

    Public Property DNEVNICA() As Double
        Get
            Return m_DNEVNICA
        End Get
        Set(ByVal Value As Double)
            m_DNEVNICA = Value
        End Set
    End Property
    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal Value As Integer)
            m_ID = Value
        End Set
    End Property

    Public Property DATE_OBRADE() As Date
        Get
            Return m_DATE_OBRADE
        End Get
        Set(ByVal Value As Date)
            m_DATE_OBRADE = Value
        End Set
    End Property

    Public Property DATE_CREATED() As Date
        Get
            Return m_DATE_CREATED
        End Get
        Set(ByVal Value As Date)
            m_DATE_CREATED = Value
        End Set
    End Property


    Public Property DATE_PUTNI_NALOG() As Date
        Get
            Return m_DATE_PUTNI_NALOG
        End Get
        Set(ByVal value As Date)
            m_DATE_PUTNI_NALOG = value
        End Set
    End Property

    ''' <summary>
    ''' ID must be set before the call. If table 0 has no rows, nothing is changed and no error is
    ''' raised, so the object keeps its previous values. On a new object, the views stay Nothing.
    ''' </summary>
    Public Sub Refresh()
        Dim da As New DAL_DB_PUTNI_NALOZI(G_ConString)
        Try

            Dim dt As DataSet = da.PN_PUTNINALOG_GetByID(Me.ID)
            If dt.Tables(0).Rows.Count > 0 Then

                ' Only the first row is read. ID is overwritten with PN_ID as stored.
                Me.ID = GetValue(dt.Tables(0).Rows(0), "PN_ID")
                Me.TIP = GetValue(dt.Tables(0).Rows(0), "PNT_NAZIV")
                Me.TIP_ID = GetValue(dt.Tables(0).Rows(0), "PN_TIP_ID")
                Me.LABELA = GetValue(dt.Tables(0).Rows(0), "PN_LABEL")
                Me.COMPANY_ID = GetValue(dt.Tables(0).Rows(0), "PN_COMPANY_ID")
                Me.COMPANY_NAME = GetValue(dt.Tables(0).Rows(0), "CompanyName")

                ' Several column names differ from the property names: the contact key comes from
                ' PN_KONTAKT_ID, the date from PN_DATE_START, ZADATAK from PN_OPIS and VOZILO_ID
                ' from PN_RESOURCE_ID. Keep these pairs in step with the stored query.
                Me.CONTACT_ID = GetValue(dt.Tables(0).Rows(0), "PN_KONTAKT_ID")
                Me.CONTACT_NAME = GetValue(dt.Tables(0).Rows(0), "Kontakt")

                Me.TROSAK_TERETI = GetValue(dt.Tables(0).Rows(0), "PN_TROSAK_TERETI")

                Me.DATE_PUTNI_NALOG = GetValue(dt.Tables(0).Rows(0), "PN_DATE_START")
                Me.DATE_CREATED = GetValue(dt.Tables(0).Rows(0), "PN_DATE_CREATED")
                Me.DATE_OBRADE = GetValue(dt.Tables(0).Rows(0), "PN_DATUM_OBRADE")

                Me.ZADATAK = GetValue(dt.Tables(0).Rows(0), "PN_OPIS")
                Me.IZVJESTAJ = GetValue(dt.Tables(0).Rows(0), "PN_IZVJESTAJ")

                Me.VOZILO_ID = GetValue(dt.Tables(0).Rows(0), "PN_RESOURCE_ID")
                Me.VOZILO = GetValue(dt.Tables(0).Rows(0), "RES_NAZIV")
                Me.DURATION = GetValue(dt.Tables(0).Rows(0), "PN_DURATION")
                Me.DNEVNICA = GetValue(dt.Tables(0).Rows(0), "PN_DNEVNICA")

                Me.USR_ID_CREATED = GetValue(dt.Tables(0).Rows(0), "PN_KOR_ID_CREATED")

                ' Written to the field because no property exposes the status.
                Me.m_STATUS_ID = GetValue(dt.Tables(0).Rows(0), "PN_STATUS_ID")
                Me.ODREDISTE = GetValue(dt.Tables(0).Rows(0), "PN_ODREDISTE")
                Me.VOZILO_IS_PRIVAT = GetValue(dt.Tables(0).Rows(0), "RES_IS_PRIVAT")
                ' The only column read with GetStringValue; every other column here goes through
                ' GetValue.
                Me.PN_DESCRIPTION = GetStringValue(dt.Tables(0).Rows(0), "PN_DESCRIPTION")
                Me.PN_DATE_ISPLATA = GetValue(dt.Tables(0).Rows(0), "PN_DATE_ISPLATA")

                ' The table order is fixed: index 1 goes to dtAkontacija and index 2 to dtTrosak.
                ' A result with fewer than three tables fails here, after the header fields are
                ' already overwritten.
                Me.dtAkontacija = dt.Tables(1)
                Me.dtTrosak = dt.Tables(2)

                Me.dvDnev = New DataView(dtTrosak)
                Me.dvPut = New DataView(dtTrosak)
                Me.dvOstalo = New DataView(dtTrosak)
                ' A row whose PNT_TIP_ID is anything other than 1, 2 or 3 appears in none of the
                ' views. For example, a row with 4 is visible only through dtTrosak.
                dvDnev.RowFilter = "PNT_TIP_ID=1"
                dvPut.RowFilter = "PNT_TIP_ID=2"
                dvOstalo.RowFilter = "PNT_TIP_ID=3"

            End If


        Catch ex As Exception
            ' Callers receive a plain Exception with the same message and the caught exception's
            ' InnerException, so they cannot catch by the original type.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' ID is assigned first because Refresh looks the record up by it. An unknown ID leaves every
    ''' other member at its default.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        Me.ID = iID
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Gives an empty object to fill in before calling Insert.
    ''' </summary>
    Public Sub New()

    End Sub
    Public Sub GetCONTRACTTasks()
        Dim da As New DAL_DB_PUTNI_NALOZI(G_ConString)
        Try

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' The DAL reads the values from Me and returns the new key. Refresh then reloads, so joined
    ''' values such as TIP, COMPANY_NAME and VOZILO, and the child tables, come from the database.
    ''' </summary>
    Public Sub Insert()

        Dim da As New DAL_DB_PUTNI_NALOZI(G_ConString)
        Try
            Me.ID = da.PN_PUTNINALOG_Insert(Me)
            Me.Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same steps as Insert: the current property values are stored as a new record, ID
    ''' switches to the new key and the object reloads that record.
    ''' </summary>
    Public Sub DuplicateTrosak()

        Dim da As New DAL_DB_PUTNI_NALOZI(G_ConString)
        Try
            Me.ID = da.PN_PUTNINALOG_Insert(Me)
            Me.Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Saves under the current ID and then reloads, so the properties end up holding the stored
    ''' values.
    ''' </summary>
    Public Sub Update()
        Dim da As New DAL_DB_PUTNI_NALOZI(G_ConString)
        Try
            da.PN_PUTNINALOG_Update(Me)
            Me.Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub


    ''' <summary>
    ''' The object is not reloaded or cleared, so ID still holds the key afterwards whether or not
    ''' the delete went through.
    ''' </summary>
    Public Sub Delete()
        Dim da As New DAL_DB_PUTNI_NALOZI(G_ConString)
        Try
            ' A result of -1 is handled with an information box instead of an exception. The
            ' message tells the user that only the last record may be deleted.
            If da.PN_PUTNINALOG_Delete(Me.ID) = -1 Then
                MessageBox.Show(GetErrorMessage("Dozvoljeno je brisanje samo zadnjeg putnog naloga!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

End Class
