' Holds one record from the DAL_DB_PUTNI_NALOZI store as plain properties and keeps it in step
' with that store. Refresh reads the row for the current ID and copies its columns into the
' properties. Insert and Update write the object's property values and then call Refresh, so the
' object shows what was stored. Delete removes the row by ID. Each of these creates its own
' data-access object from the global G_ConString and rethrows any failure as a new Exception.
Imports DRATATO

Public Class PN_Trosak
    ''' <summary>
    ''' Numeric backing fields are Double and stay 0 until Refresh or a caller sets them. Refresh
    ''' never assigns TOTAL_IZNOS, so that value comes only from callers.
    ''' </summary>
    Private m_TOTAL_IZNOS As Double
    Private m_IZNOS As Double
    Private m_TECAJ As Double
    Private m_DNEVNICA As Double
    Private m_BR_DNEVNICA As Double
    Private m_BR_SATI As Double
    Private m_KM_SAT_START As Double
    Private m_KM_SAT_STOP As Double
    Private m_KM_IZNOS As Double
    Private m_KM_BROJ As Double

    ''' <summary>
    ''' The integer keys default to 0. Refresh treats a VALUTA_ID of 0 as "no currency on this row".
    ''' </summary>
    Private m_VALUTA_ID As Integer
    Private m_PN_ID As Integer
    Private m_ID As Integer
    Private m_DRZAVA_ID As Integer

    ''' <summary>
    ''' Until they are loaded, both dates hold DateTime.MinValue.
    ''' </summary>
    Private m_DateStart As DateTime
    Private m_DateStop As DateTime
    Private m_TIP_ID As Integer
    Private m_DRZAVA As String
    Private m_VALUTA As String
    Private m_OPIS_TROSKA As String

    Public Property IZNOS() As Double
        Get
            Return m_IZNOS
        End Get
        Set(ByVal Value As Double)
            m_IZNOS = Value
        End Set
    End Property
    Public Property KM_BROJ() As Double
        Get
            Return m_KM_BROJ
        End Get
        Set(ByVal Value As Double)
            m_KM_BROJ = Value
        End Set
    End Property
    Public Property KM_IZNOS() As Double
        Get
            Return m_KM_IZNOS
        End Get
        Set(ByVal Value As Double)
            m_KM_IZNOS = Value
        End Set
    End Property
    Public Property KM_SAT_START() As Double
        Get
            Return m_KM_SAT_START
        End Get
        Set(ByVal Value As Double)
            m_KM_SAT_START = Value
        End Set
    End Property
    Public Property KM_SAT_STOP() As Double
        Get
            Return m_KM_SAT_STOP
        End Get
        Set(ByVal Value As Double)
            m_KM_SAT_STOP = Value
        End Set
    End Property
    Public Property OPIS_TROSKA() As String
        Get
            Return m_OPIS_TROSKA
        End Get
        Set(ByVal Value As String)
            m_OPIS_TROSKA = Value
        End Set
    End Property
    Public Property DRZAVA() As String
        Get
            Return m_DRZAVA
        End Get
        Set(ByVal Value As String)
            m_DRZAVA = Value
        End Set
    End Property
    Public Property VALUTA() As String
        Get
            Return m_VALUTA
        End Get
        Set(ByVal Value As String)
            m_VALUTA = Value
        End Set
    End Property
    Public Property TIP_ID() As Integer
        Get
            Return m_TIP_ID
        End Get
        Set(ByVal Value As Integer)
            m_TIP_ID = Value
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
    Public Property TECAJ() As Double
        Get
            Return m_TECAJ
        End Get
        Set(ByVal Value As Double)
            m_TECAJ = Value
        End Set
    End Property
    Public Property BR_DNEVNICA() As Double
        Get
            Return m_BR_DNEVNICA
        End Get
        Set(ByVal Value As Double)
            m_BR_DNEVNICA = Value
        End Set
    End Property
    Public Property BR_SATI() As Double
        Get
            Return m_BR_SATI
        End Get
        Set(ByVal Value As Double)
            m_BR_SATI = Value
        End Set
    End Property
    Public Property TOTAL_IZNOS() As Double
        Get
            Return m_TOTAL_IZNOS
        End Get
        Set(ByVal Value As Double)
            m_TOTAL_IZNOS = Value
        End Set
    End Property
    Public Property DRZAVA_ID() As Integer
        Get
            Return m_DRZAVA_ID
        End Get
        Set(ByVal Value As Integer)
            m_DRZAVA_ID = Value
        End Set
    End Property
    Public Property DateStop() As DateTime
        Get
            Return m_DateStop
        End Get
        Set(ByVal Value As DateTime)
            m_DateStop = Value
        End Set
    End Property
    Public Property DateStart() As DateTime
        Get
            Return m_DateStart
        End Get
        Set(ByVal Value As DateTime)
            m_DateStart = Value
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
    Public Property PN_ID() As Integer
        Get
            Return m_PN_ID
        End Get
        Set(ByVal Value As Integer)
            m_PN_ID = Value
        End Set
    End Property
    Public Property VALUTA_ID() As Integer
        Get
            Return m_VALUTA_ID
        End Get
        Set(ByVal Value As Integer)
            m_VALUTA_ID = Value
        End Set
    End Property


    ''' <summary>
    ''' Loads the row whose key is the current ID. If the query returns no rows, every property
    ''' keeps its old value and no error is raised.
    ''' </summary>
    Public Sub Refresh()
        Dim io_DB As New DAL_DB_PUTNI_NALOZI(G_ConString)
        Try
            ' ID must be set before this call, because it is the only input to the lookup.
            Dim ds As DataSet = io_DB.PN_PUTNINALOGTROSKOVI_GetByID(ID)
            If (ds.Tables(0).Rows.Count > 0) Then
                VALUTA_ID = CInt(GetValue(ds.Tables(0).Rows(0), "PNT_VAL_ID"))
                VALUTA = CStr(GetValue(ds.Tables(0).Rows(0), "VAL_NAZIV"))
                KM_BROJ = CDbl(GetValue(ds.Tables(0).Rows(0), "BR_KM"))
                ' This tests the value just converted from PNT_VAL_ID, so the order matters. For
                ' example, if PNT_VAL_ID gives 0 and DRZ_VAL_ID gives 5, VALUTA_ID ends up as 5
                ' and VALUTA is taken from VAL_NAZIV2 instead of VAL_NAZIV.
                If VALUTA_ID = 0 Then
                    VALUTA_ID = CInt(GetValue(ds.Tables(0).Rows(0), "DRZ_VAL_ID"))
                    VALUTA = CStr(GetValue(ds.Tables(0).Rows(0), "VAL_NAZIV2"))
                End If
                ' ID is overwritten with the key read back from the row.
                ID = CInt(GetValue(ds.Tables(0).Rows(0), "PNT_ID"))
                PN_ID = CInt(GetValue(ds.Tables(0).Rows(0), "PNT_PN_ID"))
                TIP_ID = CInt(GetValue(ds.Tables(0).Rows(0), "PNT_TIP_ID"))
                DRZAVA_ID = CInt(GetValue(ds.Tables(0).Rows(0), "PNT_DRZ_ID"))
                DateStart = CDate(GetValue(ds.Tables(0).Rows(0), "PNT_DATE_ULAZ"))
                DateStop = CDate(GetValue(ds.Tables(0).Rows(0), "PNT_DATE_IZLAZ"))
                BR_SATI = CDbl(GetValue(ds.Tables(0).Rows(0), "PNT_BR_SATI"))
                BR_DNEVNICA = CDbl(GetValue(ds.Tables(0).Rows(0), "PNT_BR_DNEVNICA"))
                DNEVNICA = CDbl(GetValue(ds.Tables(0).Rows(0), "PNT_DNEVNICA"))
                TECAJ = CDbl(GetValue(ds.Tables(0).Rows(0), "PNT_TECAJ"))
                KM_SAT_START = CDbl(GetValue(ds.Tables(0).Rows(0), "PNT_KM_SAT_START"))
                KM_SAT_STOP = CDbl(GetValue(ds.Tables(0).Rows(0), "PNT_KM_SAT_STOP"))
                KM_IZNOS = CDbl(GetValue(ds.Tables(0).Rows(0), "PNT_KM_IZNOS"))
                DRZAVA = CStr(GetValue(ds.Tables(0).Rows(0), "DRZ_NAZIV"))
                OPIS_TROSKA = CStr(GetValue(ds.Tables(0).Rows(0), "PNT_OPIS_TROSKA"))
                IZNOS = CDbl(GetValue(ds.Tables(0).Rows(0), "PNT_IZNOS"))

            End If

        Catch ex As Exception
            ' Callers receive a plain Exception with the original message. Its inner exception is
            ' the original's inner exception, not the original exception itself, so that
            ' exception's type and stack trace are lost.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' ID is assigned before Refresh because Refresh queries by ID. If no row matches, the object
    ''' keeps only this ID and default values.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub
    ''' <summary>
    ''' Leaves every property at its default value. Callers fill the properties before Insert.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Copies only the "ID" column from the row and does not call Refresh, so every other property
    ''' stays at its default. A Nothing row leaves ID at 0.
    ''' </summary>
    Public Sub New(ByVal oRow As DataRow)
        Try
            If Not oRow Is Nothing Then
                ID = CInt(GetValue(oRow, "ID"))
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Insert()
        Dim io_DB As New DAL_DB_PUTNI_NALOZI(G_ConString)
        Try
            ' The ID returned by the insert replaces the current one, so the following Refresh
            ' reloads the newly stored row.
            ID = io_DB.PN_PUTNINALOGTROSKOVI_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim io_DB As New DAL_DB_PUTNI_NALOZI(G_ConString)
        Try
            ' The stored row is chosen by the object's ID. Refresh then replaces the in-memory
            ' values with what was saved.
            io_DB.PN_PUTNINALOGTROSKOVI_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' After the delete, the object keeps its ID and all its property values. A later Refresh would
    ''' find no row and change nothing.
    ''' </summary>
    Public Sub Delete()
        Dim io_DB As New DAL_DB_PUTNI_NALOZI(G_ConString)
        Try
            io_DB.PN_PUTNINALOGTROSKOVI_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Uses no instance state. It passes the vehicle ID and date to DAL_DB_RESOURCE and returns
    ''' that call's kilometre figure unchanged.
    ''' </summary>
    Public Function GetVoziloLastKM(ByVal iVoziloID As Integer, ByVal inDatum As Date) As Double
        Dim ioDB As New DAL_DB_RESOURCE(G_ConString)
        Try
            Return ioDB.RES_GetLastKM_BY_VoziloID(iVoziloID, inDatum)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
End Class
