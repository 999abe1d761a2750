''' <summary>
''' Holds one BASE_DRZAVE row (name, linked currency name and rate, and an amount) and loads,
''' inserts, updates and deletes it. Each of these calls builds a fresh DAL_DB_BASE_MODUL from
''' G_ConString. The ID constructor sets ID, then calls Refresh to copy that row's columns into the
''' properties. Insert and Update hand the whole object to the data layer, while Delete passes only
''' ID.
''' </summary>
Public Class BASE_Drzava
    Private m_ID As Integer
    Private m_NAZIV As String
    Private m_VALUTA_ID As Integer
    Private m_VALUTA As String
    ''' <summary>
    ''' IZNOS is loaded from DRZ_DNEVNICA and TECAJ from VAL_TECAJ, and they change only in memory
    ''' until Insert or Update passes the object on.
    ''' </summary>
    Private m_IZNOS As Double
    Private m_TECAJ As Double

    Public Property TECAJ() As Double
        Get
            Return m_TECAJ
        End Get
        Set(ByVal value As Double)
            m_TECAJ = value
        End Set
    End Property

    Public Property IZNOS() As Double
        Get
            Return m_IZNOS
        End Get
        Set(ByVal value As Double)
            m_IZNOS = value
        End Set
    End Property

    Public Property VALUTA_ID() As Integer
        Get
            Return m_VALUTA_ID
        End Get
        Set(ByVal value As Integer)
            m_VALUTA_ID = value
        End Set
    End Property

    Public Property VALUTA() As String
        Get
            Return m_VALUTA
        End Get
        Set(ByVal value As String)
            m_VALUTA = value
        End Set
    End Property

    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal value As Integer)
            m_ID = value
        End Set
    End Property

    Public Property NAZIV() As String
        Get
            Return m_NAZIV
        End Get
        Set(ByVal value As String)
            m_NAZIV = value
        End Set
    End Property

#Region "Methods"
    Public Sub Refresh()
        Dim DB_BASE As New DAL_DB_BASE_MODUL(G_ConString)

        Try
            ' The row is looked up by the current ID, so ID must be set first; if no row matches,
            ' every property keeps its previous value.
            Dim tbl As DataTable = DB_BASE.BASE_DRZAVE_GetByID(ID)

            If tbl.Rows.Count > 0 Then

                ID = GetValue(tbl.Rows(0), "DRZ_ID")
                NAZIV = GetValue(tbl.Rows(0), "DRZ_NAZIV")
                VALUTA_ID = GetValue(tbl.Rows(0), "DRZ_VAL_ID")
                VALUTA = GetValue(tbl.Rows(0), "VAL_NAZIV")
                IZNOS = GetValue(tbl.Rows(0), "DRZ_DNEVNICA")
                TECAJ = GetValue(tbl.Rows(0), "VAL_TECAJ")

            End If

        Catch ex As Exception
            ' The message box appears before the rethrow, so the caller still sees the failure;
            ' the new exception carries ex.Message and ex.InnerException but not ex itself.
            System.Windows.Forms.MessageBox.Show(ex.Message, "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
#End Region

#Region "ctors"
    Public Sub New(ByVal iID As Integer)
        ID = iID

        Refresh()

    End Sub

    ''' <summary>
    ''' Leaves every property at its default and reads nothing from the database.
    ''' </summary>
    Public Sub New()

    End Sub
#End Region

    Public Sub Insert()
        Dim DB_BASE As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            DB_BASE.BASE_DRZAVE_Insert(Me)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim DB_BASE As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            DB_BASE.BASE_DRZAVE_Update(Me)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes by ID alone; unlike Refresh, Insert, Update and Delete show no message box on
    ''' failure.
    ''' </summary>
    Public Sub Delete()
        Dim DB_BASE As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            DB_BASE.BASE_DRZAVE_Delete(ID)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
