' Holds one article line of a reservation and moves it between the database, data rows and grid
' rows. An instance is filled in one of three ways: by ID through Refresh, which queries
' DAL_DB_REZERVACIJA; from a DataRow plus a reservation ID; or from an UltraGridRow. Each way
' reads its own set of column names through mod_Global.GetValue. Insert, Update and Delete pass
' the object or its ID to a new DAL_DB_REZERVACIJA built from G_ConString on every call. Insert
' replaces ID with the value the database layer returns, so later Update or Delete calls on the
' same object use that ID.
Imports DRATATO

Public Class REZ_ArticleItem

    Dim m_oDB As DAL_DB_REZERVACIJA
    ''' <summary>
    ''' Table fetched by the last Refresh call. Only its first row is read, and the table stays on
    ''' the object after loading.
    ''' </summary>
    Dim m_dtArtical As DataTable

#Region "PROPERTIES"
    Private m_ARTIKAL As String
    Private m_ARTIKAL_OPIS As String
    Private m_SIFRA As String
    Private m_PRICE As Double
    Private m_COUNT As Double
    Private m_ArticleID As Integer
    Private m_DISCOUNT As Double
    Private m_FAZA As String
    Private m_FAZA_ID As Integer
    Private m_TAXES_ID As Integer
    Private m_TAX_value As Double
    ''' <summary>
    ''' REZERVACIJA, REZERVACIJA_ID, MPC, MPC_WITH_DISCOUNT, USER_ID, USER and ARTICAL_IS_USLUGA are
    ''' public fields rather than properties. The constructors and Refresh fill them alongside the
    ''' properties.
    ''' </summary>
    Public REZERVACIJA As String
    Public REZERVACIJA_ID As Integer
    Private m_ORDER As Integer
    Private m_ID As Integer
    Private m_ARTIKAL_MJERA As String
    Private m_REDNI_BROJ As String
    Private m_DELETED As Boolean
    Private m_ARTIKAL_OPIS2 As String
    Public MPC As Double
    Public MPC_WITH_DISCOUNT As Double
    Public USER_ID As Integer
    Public USER As String
    Public ARTICAL_IS_USLUGA As Boolean
#End Region

#Region "GETTER & SETTER"
    Public Property ARTIKAL_OPIS2() As String
        Get
            Return m_ARTIKAL_OPIS2
        End Get
        Set(Value As String)
            m_ARTIKAL_OPIS2 = Value
        End Set
    End Property

    Public Property DELETED() As Boolean
        Get
            Return m_DELETED
        End Get
        Set(Value As Boolean)
            m_DELETED = Value
        End Set
    End Property

    Public Property REDNI_BROJ() As String
        Get
            Return m_REDNI_BROJ
        End Get
        Set(Value As String)
            m_REDNI_BROJ = Value
        End Set
    End Property

    Public Property ARTIKAL_MJERA() As String
        Get
            Return m_ARTIKAL_MJERA
        End Get
        Set(Value As String)
            m_ARTIKAL_MJERA = Value
        End Set
    End Property

    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(Value As Integer)
            m_ID = Value
        End Set
    End Property

    Public Property ORDER() As Integer
        Get
            Return m_ORDER
        End Get
        Set(Value As Integer)
            m_ORDER = Value
        End Set
    End Property

    Public Property COUNT() As Double
        Get
            Return m_COUNT
        End Get
        Set(Value As Double)
            m_COUNT = Value
        End Set
    End Property

    Public Property FAZA_ID() As Integer
        Get
            Return m_FAZA_ID
        End Get
        Set(Value As Integer)

            m_FAZA_ID = Value

        End Set
    End Property

    Public Property ARTIKAL() As String
        Get
            Return (m_ARTIKAL)
        End Get
        Set(Value As String)

            m_ARTIKAL = Value

        End Set
    End Property

    Public Property SIFRA() As String
        Get
            Return (m_SIFRA)
        End Get
        Set(Value As String)

            m_SIFRA = Value

        End Set
    End Property

    Public Property FAZA() As String
        Get
            Return (m_FAZA)
        End Get
        Set(Value As String)

            m_FAZA = Value

        End Set
    End Property


    Public Property ARTIKAL_OPIS() As String
        Get
            Return m_ARTIKAL_OPIS
        End Get
        Set(Value As String)

            m_ARTIKAL_OPIS = Value

        End Set
    End Property

    Public Property PRICE() As Double
        Get
            Return m_PRICE
        End Get
        Set(Value As Double)

            m_PRICE = Value

        End Set
    End Property

    Public Property ArticleID() As Integer
        Get
            Return m_ArticleID
        End Get
        Set(Value As Integer)

            m_ArticleID = Value

        End Set
    End Property

    Public Property DISCOUNT() As Double
        Get
            Return m_DISCOUNT
        End Get
        Set(Value As Double)

            m_DISCOUNT = Value

        End Set
    End Property

    Public Property TAXES_ID() As Integer
        Get
            Return m_TAXES_ID
        End Get
        Set(Value As Integer)
            m_TAXES_ID = Value
        End Set
    End Property


    Public Property TAX_value() As Double
        Get
            Return m_TAX_value
        End Get
        Set(Value As Double)
            m_TAX_value = Value
        End Set
    End Property

#End Region

#Region "CONSTRUCTORS"

    ''' <summary>
    ''' ID is set first because Refresh queries by ID. If that query returns no rows, the object
    ''' keeps this ID and every other member stays at its default.
    ''' </summary>
    Sub New(iID As Integer)
        ID = iID
        Call Refresh()
    End Sub


    ''' <summary>
    ''' Maps a row whose columns use unprefixed names such as NAZIV, QUANTITY and RABAT. The
    ''' reservation ID comes from the argument, not from the row. SIFRA, ORDER, FAZA, FAZA_ID,
    ''' REDNI_BROJ, REZERVACIJA and ARTIKAL_OPIS2 are not read and stay at their defaults.
    ''' </summary>
    Sub New(oRow As DataRow, iREZ_ID As Integer)
        Try
            ' A Nothing row raises no error and leaves every member at its default, including
            ' REZERVACIJA_ID, because the argument is only assigned inside this check.
            If Not oRow Is Nothing Then
                REZERVACIJA_ID = iREZ_ID
                ID = mod_Global.GetValue(oRow, "ID")
                ArticleID = mod_Global.GetValue(oRow, "ARTIKAL_ID")
                ARTIKAL = mod_Global.GetValue(oRow, "NAZIV")
                ARTIKAL_OPIS = mod_Global.GetValue(oRow, "OPIS")
                ARTICAL_IS_USLUGA = mod_Global.GetValue(oRow, "IS_USLUGA")
                COUNT = mod_Global.GetValue(oRow, "QUANTITY")
                PRICE = mod_Global.GetValue(oRow, "PRICE")
                MPC = mod_Global.GetValue(oRow, "MPC")
                MPC_WITH_DISCOUNT = mod_Global.GetValue(oRow, "MPC_RABAT")
                DISCOUNT = mod_Global.GetValue(oRow, "RABAT")
                TAXES_ID = mod_Global.GetValue(oRow, "PDV_ID")
                TAX_value = mod_Global.GetValue(oRow, "PDV")
                ARTIKAL_MJERA = mod_Global.GetValue(oRow, "JED_MJERE")
                USER = mod_Global.GetValue(oRow, "USER_ASIGNED")
                USER_ID = mod_Global.GetValue(oRow, "USER_ASIGNED_ID")
                ' Only this constructor reads DELETED. The grid-row constructor and Refresh never
                ' assign it.
                DELETED = mod_Global.GetValue(oRow, "DELETED")
            End If

        Catch ex As Exception
            ' Callers receive a plain Exception carrying the same message and the caught
            ' exception's own InnerException, so the original exception type is not passed on.
            ' Every method below uses the same pattern.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the same columns as the DataRow constructor, plus CODE into SIFRA. It sets neither
    ''' DELETED nor REZERVACIJA_ID, so both stay at their defaults unless assigned afterwards. There
    ''' is no Nothing check here: any failure inside GetValue is rethrown by the handler below.
    ''' </summary>
    Sub New(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow)
        Try
            ID = mod_Global.GetValue(oRow, "ID")
            ArticleID = mod_Global.GetValue(oRow, "ARTIKAL_ID")
            ARTIKAL = mod_Global.GetValue(oRow, "NAZIV")
            SIFRA = mod_Global.GetValue(oRow, "CODE")
            ARTIKAL_OPIS = mod_Global.GetValue(oRow, "OPIS")
            ARTICAL_IS_USLUGA = mod_Global.GetValue(oRow, "IS_USLUGA")
            COUNT = mod_Global.GetValue(oRow, "QUANTITY")
            PRICE = mod_Global.GetValue(oRow, "PRICE")
            MPC = mod_Global.GetValue(oRow, "MPC")
            MPC_WITH_DISCOUNT = mod_Global.GetValue(oRow, "MPC_RABAT")
            DISCOUNT = mod_Global.GetValue(oRow, "RABAT")
            TAXES_ID = mod_Global.GetValue(oRow, "PDV_ID")
            TAX_value = mod_Global.GetValue(oRow, "PDV")
            ARTIKAL_MJERA = mod_Global.GetValue(oRow, "JED_MJERE")
            USER = mod_Global.GetValue(oRow, "USER_ASIGNED")
            USER_ID = mod_Global.GetValue(oRow, "USER_ASIGNED_ID")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Leaves every member at its default. ID stays 0 until Insert assigns one or the caller sets
    ''' it.
    ''' </summary>
    Sub New()
    End Sub

#End Region

#Region "METHODS"
    ''' <summary>
    ''' Reads columns with RA_, ART_, OF_ and other prefixes, which differ from the names the two
    ''' row constructors use. Only Rows(0) is used. When the table is empty nothing is assigned, so
    ''' values from an earlier load or constructor stay in place.
    ''' </summary>
    Sub Refresh()
        ' Each method opens its own DAL_DB_REZERVACIJA on G_ConString. No database object is kept
        ' on the instance between calls.
        Dim oDB As New DAL_DB_REZERVACIJA(G_ConString)
        Try
            m_dtArtical = oDB.RESOURCESREZERVACIJEARTICALS_GetByID(ID)
            If m_dtArtical.Rows.Count > 0 Then
                ' ID is reassigned from the RA_ID of the returned row, not kept from the requested
                ' value.
                ID = mod_Global.GetValue(m_dtArtical.Rows(0), "RA_ID")
                ArticleID = mod_Global.GetValue(m_dtArtical.Rows(0), "RA_ART_ID")
                ARTIKAL = mod_Global.GetValue(m_dtArtical.Rows(0), "ART_NAZIV")
                ARTIKAL_OPIS = mod_Global.GetValue(m_dtArtical.Rows(0), "RA_ART_OPIS")
                ARTIKAL_OPIS2 = mod_Global.GetValue(m_dtArtical.Rows(0), "RA_ART_OPIS2")
                ARTICAL_IS_USLUGA = mod_Global.GetValue(m_dtArtical.Rows(0), "ART_IS_USLUGA")
                FAZA = mod_Global.GetValue(m_dtArtical.Rows(0), "OF_NAZIV")
                FAZA_ID = mod_Global.GetValue(m_dtArtical.Rows(0), "RA_OF_ID")
                COUNT = mod_Global.GetValue(m_dtArtical.Rows(0), "RA_COUNT")
                PRICE = mod_Global.GetValue(m_dtArtical.Rows(0), "RA_PRICE")
                DISCOUNT = mod_Global.GetValue(m_dtArtical.Rows(0), "RA_DISCOUNT")
                TAXES_ID = mod_Global.GetValue(m_dtArtical.Rows(0), "RA_TAX_ID")
                TAX_value = mod_Global.GetValue(m_dtArtical.Rows(0), "TAX_VALUE")
                REZERVACIJA = mod_Global.GetValue(m_dtArtical.Rows(0), "CNT_NAME")
                REZERVACIJA_ID = mod_Global.GetValue(m_dtArtical.Rows(0), "RA_RR_ID")
                ORDER = mod_Global.GetValue(m_dtArtical.Rows(0), "RA_ORDER")
                ARTIKAL_MJERA = mod_Global.GetValue(m_dtArtical.Rows(0), "RA_MJERA")
                REDNI_BROJ = mod_Global.GetValue(m_dtArtical.Rows(0), "RA_ORDER_LABEL")
                ' USER and USER_ID come from USER_WORKED and RA_USR_ID here, but from USER_ASIGNED
                ' and USER_ASIGNED_ID in the row constructors.
                USER = mod_Global.GetValue(m_dtArtical.Rows(0), "USER_WORKED")
                USER_ID = mod_Global.GetValue(m_dtArtical.Rows(0), "RA_USR_ID")
                MPC = mod_Global.GetValue(m_dtArtical.Rows(0), "RA_MPC")
                MPC_WITH_DISCOUNT = mod_Global.GetValue(m_dtArtical.Rows(0), "RA_MPC_WITH_DISCOUNT")
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Passes the whole object to the database layer and stores the returned value in ID. For
    ''' example, an item built with New() has ID 0 until this call returns and holds the returned
    ''' value afterwards.
    ''' </summary>
    Sub Insert()
        Dim oDB As New DAL_DB_REZERVACIJA(G_ConString)
        Try
            ID = oDB.RESOURCESREZERVACIJEARTICALS_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the object as it stands and does not reload it afterwards. Refresh is the only method
    ''' here that reads stored values back into the object.
    ''' </summary>
    Sub Update()
        Dim oDB As New DAL_DB_REZERVACIJA(G_ConString)
        Try
            oDB.RESOURCESREZERVACIJEARTICALS_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Uses only ID, so the record targeted is whichever one ID holds when this is called. The
    ''' DELETED member of this object is not changed.
    ''' </summary>
    Public Sub Delete()
        Dim oDb As New DAL_DB_REZERVACIJA(G_ConString)
        Try
            oDb.RESOURCESREZERVACIJEARTICALS_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

End Class
