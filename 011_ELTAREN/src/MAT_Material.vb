' Holds one material record and moves it to and from the database through DAL_DB_MATERIAL, which
' is opened each time on the global connection string G_ConString. The properties are plain field
' wrappers; Refresh fills them from the first row that MAT_MATERIAL_GetByID returns for the
' current ID. Constructing with an ID loads the record at once, while the parameterless
' constructor leaves every field at its default until ID is set and Refresh is called. Insert and
' Update both finish with Refresh, so after either call the object shows what the lookup by ID
' returns. Every failure is rethrown as a new Exception carrying the caught message and inner
' exception.
Imports DRATATO.mod_Global
Public Class MAT_Material
    Private m_NAZIV As String
    Private m_OPIS As String
    Private m_SIFRA As String
    Private m_PRICE As Double
    Private m_ID As Integer
    Private m_SKLADISTE_ID As Integer
    Private m_Normativ_ID As Integer
    Private m_ACTIVE As Boolean
    Private m_MJERA As String
    Private m_SKLADISTE As String
    Private m_ALARM_AMOUNT As Double
    ''' <summary>
    ''' Besides the ART_ID column read in Refresh, this field also receives the value returned by
    ''' MAT_MATERIAL_Insert.
    ''' </summary>
    Private m_ArticleID As Integer
    Public Property NAZIV() As String
        Get
            NAZIV = m_NAZIV
        End Get
        Set(ByVal Value As String)
            m_NAZIV = Value
        End Set
    End Property

    Public Property SIFRA() As String
        Get
            SIFRA = m_SIFRA
        End Get
        Set(ByVal Value As String)
            m_SIFRA = Value
        End Set
    End Property

    Public Property MJERA() As String
        Get
            MJERA = m_MJERA
        End Get
        Set(ByVal Value As String)
            m_MJERA = Value
        End Set
    End Property

    Public Property SKLADISTE() As String
        Get
            SKLADISTE = m_SKLADISTE
        End Get
        Set(ByVal Value As String)
            m_SKLADISTE = Value
        End Set
    End Property

    Public Property OPIS() As String
        Get
            OPIS = m_OPIS
        End Get
        Set(ByVal Value As String)
            m_OPIS = Value
        End Set
    End Property

    Public Property PRICE() As Double
        Get
            PRICE = m_PRICE
        End Get
        Set(ByVal Value As Double)
            m_PRICE = Value
        End Set
    End Property

    Public Property ALARM_AMOUNT() As Double
        Get
            ALARM_AMOUNT = m_ALARM_AMOUNT
        End Get
        Set(ByVal Value As Double)
            m_ALARM_AMOUNT = Value
        End Set
    End Property

    Public Property ID() As Integer
        Get
            ID = m_ID
        End Get
        Set(ByVal Value As Integer)
            m_ID = Value
        End Set
    End Property

    Public Property Normativ_ID() As Integer
        Get
            Normativ_ID = m_Normativ_ID
        End Get
        Set(ByVal Value As Integer)
            m_Normativ_ID = Value
        End Set
    End Property

    Public Property SKLADISTE_ID() As Integer
        Get
            SKLADISTE_ID = m_SKLADISTE_ID
        End Get
        Set(ByVal Value As Integer)
            m_SKLADISTE_ID = Value
        End Set
    End Property

    Public Property ArticleID() As Integer
        Get
            ArticleID = m_ArticleID
        End Get
        Set(ByVal Value As Integer)
            m_ArticleID = Value
        End Set
    End Property

    Public Property ACTIVE() As Boolean
        Get
            ACTIVE = m_ACTIVE
        End Get
        Set(ByVal Value As Boolean)
            m_ACTIVE = Value
        End Set
    End Property


    ''' <summary>
    ''' ID stays 0 and every other field stays at its default; nothing is loaded until ID is set and
    ''' Refresh runs.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' ID is set before Refresh because Refresh looks the row up by ID; if no row matches, only ID
    ''' ends up set.
    ''' </summary>
    Public Sub New(ByVal Material_ID As Integer)
        Me.ID = Material_ID
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' The whole object is passed to the data layer, and the returned value goes into ArticleID,
    ''' not ID, so the following Refresh reads by whatever ID already held.
    ''' </summary>
    Public Sub Insert()
        Dim oDAL As New DAL_DB_MATERIAL(G_ConString)
        Try
            Me.ArticleID = oDAL.MAT_MATERIAL_Insert(Me)
            Me.Refresh()
        Catch ex As Exception
            ' The new Exception keeps the message and inner exception of the caught one, but not
            ' the caught exception itself, its type or its stack trace.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim oDAL As New DAL_DB_MATERIAL(G_ConString)
        Try
            oDAL.MAT_MATERIAL_Update(Me)
            Me.Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim oDAL As New DAL_DB_MATERIAL(G_ConString)
        Try
            ' Only ID is sent; the object's fields are left as they were, and no Refresh follows.
            oDAL.MAT_MATERIAL_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Refresh()
        Dim oDAL As New DAL_DB_MATERIAL(G_ConString)
        Try
            Dim oDT As DataTable = oDAL.MAT_MATERIAL_GetByID(Me.ID)

            ' With zero rows the Else branch does nothing, so every field keeps its previous value
            ' and no error is raised.
            If oDT.Rows.Count > 0 Then
                ' Only the first row is read, and any further rows are ignored; each column name
                ' here, such as SKL_NAME or ART_ID, must be present in what MAT_MATERIAL_GetByID
                ' returns.
                Me.NAZIV = GetValue(oDT.Rows(0), "MAT_NAME")
                Me.OPIS = GetValue(oDT.Rows(0), "MAT_OPIS")
                Me.SIFRA = GetValue(oDT.Rows(0), "MAT_SIFRA")
                Me.ALARM_AMOUNT = GetValue(oDT.Rows(0), "MAT_ALARM_AMOUNT")
                Me.Normativ_ID = GetValue(oDT.Rows(0), "MAT_NORM_ID")
                Me.SKLADISTE_ID = GetValue(oDT.Rows(0), "MAT_SKL_ID")
                Me.MJERA = GetValue(oDT.Rows(0), "MAT_MJERA")
                Me.ACTIVE = GetValue(oDT.Rows(0), "MAT_ACTIVE")
                Me.SKLADISTE = GetValue(oDT.Rows(0), "SKL_NAME")
                Me.MJERA = GetValue(oDT.Rows(0), "MAT_MJERA")
                Me.ArticleID = GetValue(oDT.Rows(0), "ART_ID")
                Me.PRICE = GetValue(oDT.Rows(0), "MAT_PRICE")
            Else
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
