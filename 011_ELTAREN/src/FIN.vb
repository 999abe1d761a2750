' Wraps seller order article lines and seller order statuses as objects that map database rows and
' save themselves through DAL_DB_FINANCE. Each Insert, Update, Delete and loading constructor
' opens its own DAL_DB_FINANCE on G_ConString, so the objects share no connection. Insert hands
' the whole object to the data layer and writes the returned value into ID. Update also sends the
' whole object, while Delete sends only ID, so ID must hold the stored row's key before either is
' called. Every method catches errors and throws a new Exception with the same message and the
' caught exception's inner exception.
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions


''' <summary>
''' One article line of a seller order, filled either from a DataRow or by its setters, then saved
''' with Insert, Update or Delete.
''' </summary>
Public Class FIN_SellerOrderArticalItem
    Private m_oDB As DAL_DB_FINANCE
    ''' <summary>
    ''' Set only by the ID constructor; after the DataRow constructor it stays Nothing.
    ''' </summary>
    Public m_dtStavka As DataTable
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
    Private m_SELLER_ORDER As String
    Private m_SELLER_ORDER_ID As Integer
    Private m_ORDER As Integer
    Private m_ID As Integer
    Private m_ARTIKAL_MJERA As String
    Private m_REDNI_BROJ As String
    Private m_DELETED As Boolean
    Private m_ARTIKAL_OPIS2 As String
    ''' <summary>
    ''' Filled by the DataRow constructor from the IMAGE_DATA column through ImageToBytes.
    ''' </summary>
    Public SOA_IMAGE_BYTE_ARR As Byte()
    ''' <summary>
    ''' MPC, MPC_RABAT and VPC_VALUTA are plain public fields; in this class only the DataRow
    ''' constructor assigns them.
    ''' </summary>
    Public MPC As Double
    Public MPC_RABAT As Double
    Public VPC_VALUTA As Double
    Public NORMATIV_ID As Integer
    Public LOAD_ONLY_NORMATIV_MATERIJAL As Boolean = False

    Public Property ARTIKAL_OPIS2() As String
        Get
            Return m_ARTIKAL_OPIS2
        End Get
        Set(ByVal value As String)
            m_ARTIKAL_OPIS2 = value
        End Set
    End Property
    Public Property DELETED() As Boolean
        Get
            Return m_DELETED
        End Get
        Set(ByVal value As Boolean)
            m_DELETED = value
        End Set
    End Property
    Public Property REDNI_BROJ() As String
        Get
            Return m_REDNI_BROJ
        End Get
        Set(ByVal value As String)
            m_REDNI_BROJ = value
        End Set
    End Property
    Public Property ARTIKAL_MJERA() As String
        Get
            Return m_ARTIKAL_MJERA
        End Get
        Set(ByVal value As String)
            m_ARTIKAL_MJERA = value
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

    Public Property ORDER() As Integer
        Get
            Return m_ORDER
        End Get
        Set(ByVal value As Integer)
            m_ORDER = value
        End Set
    End Property
    Public Property SELLER_ORDER_ID() As Integer
        Get
            Return m_SELLER_ORDER_ID
        End Get
        Set(ByVal value As Integer)
            m_SELLER_ORDER_ID = value
        End Set
    End Property
    Public Property SELLER_ORDER() As String
        Get
            Return m_SELLER_ORDER
        End Get
        Set(ByVal value As String)
            m_SELLER_ORDER = value
        End Set
    End Property
    Public Property COUNT() As Double
        Get
            Return m_COUNT
        End Get
        Set(ByVal value As Double)
            m_COUNT = value
        End Set
    End Property

    Public Property FAZA_ID() As Integer
        Get
            Return m_FAZA_ID
        End Get
        Set(ByVal value As Integer)
            m_FAZA_ID = value
        End Set
    End Property
    Public Property ARTIKAL() As String
        Get
            Return m_ARTIKAL
        End Get
        Set(ByVal value As String)
            m_ARTIKAL = value
        End Set
    End Property
    Public Property SIFRA() As String
        Get
            Return m_SIFRA
        End Get
        Set(ByVal value As String)
            m_SIFRA = value
        End Set
    End Property

    Public Property FAZA() As String
        Get
            Return m_FAZA
        End Get
        Set(ByVal value As String)
            m_FAZA = value
        End Set
    End Property
    Public Property ARTIKAL_OPIS() As String
        Get
            Return m_ARTIKAL_OPIS
        End Get
        Set(ByVal value As String)
            m_ARTIKAL_OPIS = value
        End Set
    End Property
    Public Property PRICE() As Double
        Get
            Return m_PRICE
        End Get
        Set(ByVal value As Double)
            m_PRICE = value
        End Set
    End Property

    Public Property ArticleID() As Integer
        Get
            Return m_ArticleID
        End Get
        Set(ByVal value As Integer)
            m_ArticleID = value
        End Set
    End Property
    Public Property DISCOUNT() As Double
        Get
            Return m_DISCOUNT
        End Get
        Set(ByVal value As Double)
            m_DISCOUNT = value
        End Set
    End Property
    Public Property TAXES_ID() As Integer
        Get
            Return m_TAXES_ID
        End Get
        Set(ByVal value As Integer)
            m_TAXES_ID = value
        End Set
    End Property
    Public Property TAX_value() As Double
        Get
            Return m_TAX_value
        End Get
        Set(ByVal value As Double)
            m_TAX_value = value
        End Set
    End Property
    ''' <summary>
    ''' Loads the line's table by id and keeps it as returned in m_dtStavka. The typed properties
    ''' keep their defaults here, so a caller reads the row from m_dtStavka itself.
    ''' </summary>
    Public Sub New(ByVal id As Integer)
        'connections
        Dim oDB As New DAL_DB_FINANCE(G_ConString)

        Try
            'load data row
            m_dtStavka = oDB.SELLERORDERARTICAL_GetByID(id)
            If m_dtStavka.Rows.Count > 0 Then

            End If

        Catch ex As Exception
            ' The new exception takes only the message and the inner exception of ex, not ex
            ' itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
    ''' <summary>
    ''' Copies one row into the properties. Several column names differ from the property names:
    ''' GROUP fills FAZA, QUANTITY fills COUNT, RABAT fills DISCOUNT, PDV_ID and PDV fill the tax
    ''' members, and RED fills REDNI_BROJ. If oRow is Nothing, no member is set and every value
    ''' keeps its default.
    ''' </summary>
    Public Sub New(oRow As DataRow, iSELLER_ORDERID As Integer)
        Try
            If oRow Is Nothing = False Then
                'ucitati podatke iz datareda
                ID = GetValue(oRow, "ID")
                ArticleID = GetValue(oRow, "ARTIKAL_ID")
                ARTIKAL = GetValue(oRow, "NAZIV")
                ARTIKAL_OPIS = GetValue(oRow, "OPIS")
                ARTIKAL_OPIS2 = GetValue(oRow, "DESCRIPTION_ADDITIONAL")
                ' FAZA and FAZA_ID are read from the GROUP and GROUP_ID columns.
                FAZA = GetValue(oRow, "GROUP")
                FAZA_ID = GetValue(oRow, "GROUP_ID")
                COUNT = GetValue(oRow, "QUANTITY")
                PRICE = GetValue(oRow, "PRICE")
                DISCOUNT = GetValue(oRow, "RABAT")
                TAXES_ID = GetValue(oRow, "PDV_ID")
                TAX_value = GetValue(oRow, "PDV")
                ' The order key comes from the argument, not from the row, so the row needs no
                ' order column for this.
                SELLER_ORDER_ID = iSELLER_ORDERID
                ORDER = GetValue(oRow, "ORDER")
                ARTIKAL_MJERA = GetValue(oRow, "JED_MJERE")
                REDNI_BROJ = GetValue(oRow, "RED")
                ' Reading DELETED lets a caller see flagged lines without the object removing
                ' them.
                DELETED = GetValue(oRow, "DELETED")
                SOA_IMAGE_BYTE_ARR = ImageToBytes(GetValue(oRow, "IMAGE_DATA"))
                MPC = GetValue(oRow, "MPC")
                MPC_RABAT = GetValue(oRow, "MPC_RABAT")
                VPC_VALUTA = GetValue(oRow, "VPC_VALUTA")
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try


    End Sub
    Public Sub Insert()
        Dim oDB As DAL_DB_FINANCE = New DAL_DB_FINANCE(G_ConString)

        Try
            ' The data layer returns the new key. Storing it here lets a later Update or Delete on
            ' this object reach the inserted row.
            ID = oDB.SELLERORDERARTICAL_Insert(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim oDB As DAL_DB_FINANCE = New DAL_DB_FINANCE(G_ConString)

        Try
            ' The whole object is passed, so all properties, ID included, must hold current values
            ' first.
            oDB.SELLERORDERARTICAL_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim oDB As DAL_DB_FINANCE = New DAL_DB_FINANCE(G_ConString)

        Try
            ' Only ID is sent, so the other properties play no part in the delete.
            oDB.SELLERORDERARTICAL_Delete(ID)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class

''' <summary>
''' A seller order status with a name, a final flag, an active flag and a colour, loaded by key or
''' built empty for Insert.
''' </summary>
Public Class FIN_SO_Status
    Private m_ID As Integer
    Private m_NAZIV As String
    Private m_IS_FINAL As Boolean
    Public IS_ACTIVE As Boolean
    Public COLOR As Integer
    Public Property IS_FINAL() As Boolean
        Get
            Return m_IS_FINAL
        End Get
        Set(ByVal value As Boolean)
            m_IS_FINAL = value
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

  
    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal value As Integer)
            m_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the status with key iID and copies the SOS_ columns from its first row. If no row
    ''' exists, the "Ne postoji!" exception is thrown inside the Try and caught by its own Catch. So
    ''' for a missing key, or a data layer error, the user first sees a message box and then the
    ''' caller gets the rethrown exception.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        Dim oDB As New DAL_DB_FINANCE(G_ConString)

        Try
            Dim dtSTATI As DataTable = oDB.SELLERORDERSTATUS_GetByID(iID)
            If dtSTATI.Rows.Count > 0 Then
                ID = GetValue(dtSTATI.Rows(0), "SOS_ID")
                NAZIV = GetValue(dtSTATI.Rows(0), "SOS_NAZIV")
                IS_FINAL = GetValue(dtSTATI.Rows(0), "SOS_IS_FINAL")
                COLOR = GetValue(dtSTATI.Rows(0), "SOS_COLOR")
                IS_ACTIVE = GetValue(dtSTATI.Rows(0), "SOS_IS_ACTIVE")
            Else
                ' The inner exception is a bare Exception. After the rethrow, the caller gets the
                ' message "Ne postoji!" with that empty exception as its inner exception.
                Throw New Exception("Ne postoji!", New Exception)
            End If

        Catch ex As Exception
            ' This runs for every error in the block, so a UI message appears even when the caller
            ' handles the exception.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Empty constructor for a new status. The caller sets the fields and then calls Insert, which
    ''' fills in ID.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Sub Insert()
        Dim oDB As DAL_DB_FINANCE = New DAL_DB_FINANCE(G_ConString)

        Try
            ' The returned value becomes ID, so Update and Delete on this object then act on the
            ' new row.
            ID = oDB.SELLERORDERSTATUS_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
    Public Sub Update()
        Dim oDB As DAL_DB_FINANCE = New DAL_DB_FINANCE(G_ConString)

        Try
            ' Sends the whole object, so ID must name an existing status.
            oDB.SELLERORDERSTATUS_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim oDB As DAL_DB_FINANCE = New DAL_DB_FINANCE(G_ConString)

        Try
            ' Deletes by ID alone; the other fields are not sent.
            oDB.SELLERORDERSTATUS_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
