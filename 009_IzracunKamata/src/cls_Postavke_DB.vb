''' <summary>
''' Loads the program's settings once, in the constructor, from the first row returned by
''' cls_DAL_DB.Postavke_GetAll, and exposes each column as a property or public field. Values flow
''' one way only: from the row column, through CInt, CStr or CBool, into the setter; nothing here
''' writes settings back to the database. An empty table leaves every member at its default (Nothing
''' for strings, 0 for integers, False for Booleans) without an error. Any lookup or conversion that
''' fails aborts construction through the rethrow, so the caller never receives a half-filled
''' object.
''' </summary>
Public Class cls_Postavke_DB
    ''' <summary>
    ''' Created in the constructor from G_ConString and kept for the object's life; only the
    ''' constructor uses it in this class.
    ''' </summary>
    Private m_oDB As cls_DAL_DB
    ''' <summary>
    ''' Table returned by Postavke_GetAll; only its first row is read, and any further rows are
    ''' ignored.
    ''' </summary>
    Private m_dtPostavke As DataTable

    Private m_GODINA As Integer
    ''' <summary>
    ''' Filled from POST_GODINA through CInt; stays 0 when the settings table has no rows.
    ''' </summary>
    Public Property GODINA() As Integer
        Get
            Return m_GODINA
        End Get
        Set(ByVal value As Integer)
            m_GODINA = value
        End Set
    End Property

    Private m_FIRMA As String
    ''' <summary>
    ''' Filled from POST_FIRMA. Like every String member here, it stays Nothing rather than an empty
    ''' string when no row is loaded, so callers that call string methods on it need a row to exist.
    ''' </summary>
    Public Property FIRMA() As String
        Get
            Return m_FIRMA
        End Get
        Set(ByVal value As String)
            m_FIRMA = value
        End Set
    End Property

    Private m_FIRMA_ADDRESA As String
    Public Property FIRMA_ADDRESA() As String
        Get
            Return m_FIRMA_ADDRESA
        End Get
        Set(ByVal value As String)
            m_FIRMA_ADDRESA = value
        End Set
    End Property

    Private m_FIRMA_MJESTO As String
    Public Property FIRMA_MJESTO() As String
        Get
            Return m_FIRMA_MJESTO
        End Get
        Set(ByVal value As String)
            m_FIRMA_MJESTO = value
        End Set
    End Property

    Private m_FIRMA_OIB As String
    Public Property FIRMA_OIB() As String
        Get
            Return m_FIRMA_OIB
        End Get
        Set(ByVal value As String)
            m_FIRMA_OIB = value
        End Set
    End Property

    Private m_STAZA_SPISI As String
    Public Property STAZA_SPISI() As String
        Get
            Return m_STAZA_SPISI
        End Get
        Set(ByVal value As String)
            m_STAZA_SPISI = value
        End Set
    End Property

    Private m_STAZA_SINC_KUPCI As String
    Public Property STAZA_SINC_KUPCI() As String
        Get
            Return m_STAZA_SINC_KUPCI
        End Get
        Set(ByVal value As String)
            m_STAZA_SINC_KUPCI = value
        End Set
    End Property

    Private m_FIRMA_BANKA As String
    Public Property FIRMA_BANKA() As String
        Get
            Return m_FIRMA_BANKA
        End Get
        Set(ByVal value As String)
            m_FIRMA_BANKA = value
        End Set
    End Property

    Private m_FIRMA_ZIRO As String
    Public Property FIRMA_ZIRO() As String
        Get
            Return m_FIRMA_ZIRO
        End Get
        Set(ByVal value As String)
            m_FIRMA_ZIRO = value
        End Set
    End Property

    Private m_FIRMA_ZIRO2 As String
    Public Property FIRMA_ZIRO2() As String
        Get
            Return m_FIRMA_ZIRO2
        End Get
        Set(ByVal value As String)
            m_FIRMA_ZIRO2 = value
        End Set
    End Property

    Private m_STAZA_NOVE_TUZBE As String
    Public Property STAZA_NOVE_TUZBE() As String
        Get
            Return m_STAZA_NOVE_TUZBE
        End Get
        Set(ByVal value As String)
            m_STAZA_NOVE_TUZBE = value
        End Set
    End Property

    Private m_STAZA_PROVJERE As String
    Public Property STAZA_PROVJERE() As String
        Get
            Return m_STAZA_PROVJERE
        End Get
        Set(ByVal value As String)
            m_STAZA_PROVJERE = value
        End Set
    End Property

    Private m_STAZA_XML As String
    Public Property STAZA_XML() As String
        Get
            Return m_STAZA_XML
        End Get
        Set(ByVal value As String)
            m_STAZA_XML = value
        End Set
    End Property

    Private m_FIRMA_SHORT As String
    Public Property FIRMA_SHORT() As String
        Get
            Return m_FIRMA_SHORT
        End Get
        Set(ByVal value As String)
            m_FIRMA_SHORT = value
        End Set
    End Property

    Private m_NOTAR_PATH As String
    Public Property NOTAR_PATH() As String
        Get
            Return m_NOTAR_PATH
        End Get
        Set(ByVal value As String)
            m_NOTAR_PATH = value
        End Set
    End Property

    Private m_KORISNIK_ID_DEFAULT As Integer


    Private m_JB_ACTIVE_ID As Integer
    ''' <summary>
    ''' Filled from POST_JB_ACTIVE_ID through CInt, from the same row that supplies JB_IME_PREZIME.
    ''' </summary>
    Public Property JB_ACTIVE_ID() As Integer
        Get
            Return m_JB_ACTIVE_ID
        End Get
        Set(ByVal value As Integer)
            m_JB_ACTIVE_ID = value
        End Set
    End Property

    Private m_JB_IME_PREZIME As String
    ''' <summary>
    ''' Filled from column JB_NAZIV, the only column read here without the POST_ prefix. It still
    ''' comes from the same first row as the settings columns.
    ''' </summary>
    Public Property JB_IME_PREZIME() As String
        Get
            Return m_JB_IME_PREZIME
        End Get
        Set(ByVal value As String)
            m_JB_IME_PREZIME = value
        End Set
    End Property
    Private m_DIREKTOR As String
    Public Property DIREKTOR() As String
        Get
            Return m_DIREKTOR
        End Get
        Set(ByVal value As String)
            m_DIREKTOR = value
        End Set
    End Property

    Private m_FIRMA_LONG As String
    Public Property FIRMA_LONG() As String
        Get
            Return m_FIRMA_LONG
        End Get
        Set(ByVal value As String)
            m_FIRMA_LONG = value
        End Set
    End Property

    Private m_DIREKTOR_POLOZAJ As String
    Public Property DIREKTOR_POLOZAJ() As String
        Get
            Return m_DIREKTOR_POLOZAJ
        End Get
        Set(ByVal value As String)
            m_DIREKTOR_POLOZAJ = value
        End Set
    End Property

    Private m_FIRMA_LOGO_INTERNI_PATH As String
    Public Property FIRMA_LOGO_INTERNI_PATH() As String
        Get
            Return m_FIRMA_LOGO_INTERNI_PATH
        End Get
        Set(ByVal value As String)
            m_FIRMA_LOGO_INTERNI_PATH = value
        End Set
    End Property

    Private m_FIRMA_LOGO_PATH As String
    Public Property FIRMA_LOGO_PATH() As String
        Get
            Return m_FIRMA_LOGO_PATH
        End Get
        Set(ByVal value As String)
            m_FIRMA_LOGO_PATH = value
        End Set
    End Property

    Private m_FIRMA_MEMO_FUTTER As String
    Public Property FIRMA_MEMO_FUTTER() As String
        Get
            Return m_FIRMA_MEMO_FUTTER
        End Get
        Set(ByVal value As String)
            m_FIRMA_MEMO_FUTTER = value
        End Set
    End Property
    ''' <summary>
    ''' A public field rather than a property. It is read through GetStringValue instead of
    ''' GetValue, with CStr applied to that result.
    ''' </summary>
    Public FIRMA_ZIP As String

    Private m_POST_PROGRAM_VERZIJA As String
    ''' <summary>
    ''' Filled through GetStringValue, like FIRMA_ZIP, STAZA_STRANKE and POST_KAMATE_AUTO_SAVE.
    ''' </summary>
    Public Property POST_PROGRAM_VERZIJA() As String
        Get
            Return m_POST_PROGRAM_VERZIJA
        End Get
        Set(ByVal value As String)
            m_POST_PROGRAM_VERZIJA = value
        End Set
    End Property

    Private m_STAZA_STRANKE As String

    Public Property STAZA_STRANKE() As String
        Get

            Return m_STAZA_STRANKE
        End Get
        Set(ByVal value As String)
            m_STAZA_STRANKE = value

        End Set
    End Property

    ''' <summary>
    ''' Flags filled by CBool near the end of the constructor; with no row they stay False.
    ''' </summary>
    Public HAVE_MAIN_SIFRA As Boolean
    Public IS_SIFRA_MANDATORY As Boolean
    Public TRAZBINA_MANUALY_ADD As Boolean
    ''' <summary>
    ''' Public String field filled from POST_STAZA_TEMPLATES through GetValue and CStr.
    ''' </summary>
    Public POST_STAZA_TEMPLATES As String
    ''' <summary>
    ''' Read through GetStringValue and then CBool. When CBool gets text, it accepts True or False
    ''' or a number, with nonzero counting as True. Any other text throws, which aborts
    ''' construction.
    ''' </summary>
    Public POST_KAMATE_AUTO_SAVE As Boolean

    ''' <summary>
    ''' The whole load happens here, so building the object always costs one database query.
    ''' Creating a new instance is the only way to pick up changed settings.
    ''' </summary>
    Public Sub New()

        m_oDB = New cls_DAL_DB(G_ConString)
        Try
            m_dtPostavke = m_oDB.Postavke_GetAll()

            ' Only Rows(0) is used; each assignment below indexes it again by column name.
            If m_dtPostavke.Rows.Count > 0 Then

                ' CInt, CStr and CBool convert whatever GetValue returns. A value they can't
                ' convert raises an exception, which the Catch rethrows, so no later member is
                ' set.
                GODINA = CInt(GetValue(m_dtPostavke.Rows(0), "POST_GODINA"))
                FIRMA = CStr(GetValue(m_dtPostavke.Rows(0), "POST_FIRMA"))
                FIRMA_ADDRESA = CStr(GetValue(m_dtPostavke.Rows(0), "POST_FIRMA_ADDRESA"))
                FIRMA_MJESTO = CStr(GetValue(m_dtPostavke.Rows(0), "POST_FIRMA_MJESTO"))
                ' FIRMA_ZIP is read with GetStringValue, and CStr is applied on top of its result.
                FIRMA_ZIP = CStr(GetStringValue(m_dtPostavke.Rows(0), "POST_FIRMA_ZIP"))
                FIRMA_OIB = CStr(GetValue(m_dtPostavke.Rows(0), "POST_FIRMA_OIB"))
                STAZA_SPISI = CStr(GetValue(m_dtPostavke.Rows(0), "POST_STAZA_SPISI"))
                STAZA_SINC_KUPCI = CStr(GetValue(m_dtPostavke.Rows(0), "POST_STAZA_SINC_KUPCI"))
                FIRMA_BANKA = CStr(GetValue(m_dtPostavke.Rows(0), "POST_FIRMA_BANKA"))
                FIRMA_ZIRO = CStr(GetValue(m_dtPostavke.Rows(0), "POST_FIRMA_ZIRO"))
                STAZA_NOVE_TUZBE = CStr(GetValue(m_dtPostavke.Rows(0), "POST_STAZA_NOVE_TUZBE"))
                STAZA_PROVJERE = CStr(GetValue(m_dtPostavke.Rows(0), "POST_STAZA_PROVJERE"))
                NOTAR_PATH = CStr(GetValue(m_dtPostavke.Rows(0), "POST_NOTAR_PATH"))
                JB_ACTIVE_ID = CInt(GetValue(m_dtPostavke.Rows(0), "POST_JB_ACTIVE_ID"))
                ' The column name here lacks the POST_ prefix used by every other column in this
                ' constructor.
                JB_IME_PREZIME = CStr(GetValue(m_dtPostavke.Rows(0), "JB_NAZIV"))
                DIREKTOR = CStr(GetValue(m_dtPostavke.Rows(0), "POST_DIREKTOR"))
                DIREKTOR_POLOZAJ = CStr(GetValue(m_dtPostavke.Rows(0), "POST_DIREKTOR_POLOZAJ"))
                FIRMA_LONG = CStr(GetValue(m_dtPostavke.Rows(0), "POST_FIRMA_LONG"))
                STAZA_XML = CStr(GetValue(m_dtPostavke.Rows(0), "POST_STAZA_XML"))

                FIRMA_LOGO_PATH = CStr(GetValue(m_dtPostavke.Rows(0), "POST_FIRMA_LOGO_PATH"))
                FIRMA_LOGO_INTERNI_PATH = CStr(GetValue(m_dtPostavke.Rows(0), "POST_FIRMA_LOGO_INTERNI_PATH"))
                FIRMA_SHORT = CStr(GetValue(m_dtPostavke.Rows(0), "POST_FIRMA_SHORT"))
                FIRMA_MEMO_FUTTER = CStr(GetValue(m_dtPostavke.Rows(0), "POST_FIRMA_MEMO_FUTTER"))
                FIRMA_ZIRO2 = CStr(GetValue(m_dtPostavke.Rows(0), "POST_FIRMA_ZIRO2"))

                POST_PROGRAM_VERZIJA = CStr(GetStringValue(m_dtPostavke.Rows(0), "POST_PROGRAM_VERZIJA"))
                POST_STAZA_TEMPLATES = CStr(GetValue(m_dtPostavke.Rows(0), "POST_STAZA_TEMPLATES"))

                STAZA_STRANKE = CStr(GetStringValue(m_dtPostavke.Rows(0), "POST_STAZA_STRANKE"))

                HAVE_MAIN_SIFRA = CBool(GetValue(m_dtPostavke.Rows(0), "POST_HAVE_MAIN_SIFRA"))
                IS_SIFRA_MANDATORY = CBool(GetValue(m_dtPostavke.Rows(0), "POST_IS_SIFRA_MANDATORY"))
                TRAZBINA_MANUALY_ADD = CBool(GetValue(m_dtPostavke.Rows(0), "POST_TRAZBINA_MANUALY_ADD"))

                ' CBool over a GetStringValue result: text such as "True", "False" or "1"
                ' converts, and any other text throws.
                POST_KAMATE_AUTO_SAVE = CBool(GetStringValue(m_dtPostavke.Rows(0), "POST_KAMATE_AUTO_SAVE"))
            Else
                ' Leaving here with an empty table sets nothing, so every member keeps its
                ' default.
                Exit Sub
            End If
        Catch ex As Exception
            ' The new exception keeps the caught message and the caught exception's
            ' InnerException, not the caught exception itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
