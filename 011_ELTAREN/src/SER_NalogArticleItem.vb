' Holds one article line of a service order and moves it between the database, grid rows and data
' rows. Values arrive by one of three paths: the ID constructor calls Refresh, which reads
' SNA_-prefixed columns through DAL_DB_SERVIS, while the grid-row and DataRow constructors copy
' display-named columns. Insert, Update and Delete each open a new DAL_DB_SERVIS on G_ConString
' and pass it either the whole object or only ID. Each method catches any exception and throws a
' new Exception built from the caught message and its InnerException.
Imports DRATATO.mod_Global
Public Class SER_NalogArticleItem
    Dim m_oDB As DAL_DB_SERVIS
    ''' <summary>
    ''' Replaced on each Refresh by the lookup result; only its first row is ever read.
    ''' </summary>
    Dim m_dtArtical As DataTable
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
    ''' Backs the OFFER property. Refresh fills it from CNT_NAME, and neither row constructor sets
    ''' it.
    ''' </summary>
    Private m_NALOG As String
    Private m_NALOG_ID As Integer
    Private m_ORDER As Integer
    Private m_ID As Integer
    Private m_ARTIKAL_MJERA As String
    Private m_REDNI_BROJ As String
    Private m_DELETED As Boolean
    Private m_ARTIKAL_OPIS2 As String
    ''' <summary>
    ''' These public fields are filled by different paths. Only the grid-row constructor sets
    ''' POVRATNA_NAKNADA_JED, and Refresh sets neither NC nor IS_DODATNO.
    ''' </summary>
    Public NC As Double
    Public MPC As Double
    Public MPC_WITH_DISCOUNT As Double
    Public USER_ID As Integer
    Public USER As String
    Public ARTICAL_IS_USLUGA As Boolean
    Public POVRATNA_NAKNADA_JED As Double
    Public IS_DODATNO As Boolean

    Public Property ARTIKAL_OPIS2() As String
        Get
            Return m_ARTIKAL_OPIS2
        End Get
        Set(ByVal value As String)
            m_ARTIKAL_OPIS2 = value
        End Set
    End Property
    ''' <summary>
    ''' Set only by the DataRow constructor. Refresh and the grid-row constructor never touch it, so
    ''' a new object built through them keeps False.
    ''' </summary>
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
    Public Property NALOG_ID() As Integer
        Get
            Return m_NALOG_ID
        End Get
        Set(ByVal value As Integer)
            m_NALOG_ID = value
        End Set
    End Property
    ''' <summary>
    ''' Exposes m_NALOG under another name. It is a separate value from NALOG_ID, which Refresh
    ''' reads from SNA_SN_ID.
    ''' </summary>
    Public Property OFFER() As String
        Get
            Return m_NALOG
        End Get
        Set(ByVal value As String)
            m_NALOG = value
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
    ''' <summary>
    ''' Filled only by the grid-row constructor, from CODE. Refresh and the DataRow constructor
    ''' leave it untouched.
    ''' </summary>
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
    ''' ID must be assigned before Refresh, because Refresh looks the row up by ID. For example,
    ''' New(5) sets ID to 5; if the lookup returns no rows, ID stays 5 and every other member keeps
    ''' its default (0, Nothing or False).
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub
    ''' <summary>
    ''' Leaves every member at its default, so ID is 0 until Insert assigns the returned key.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Grid columns use display names such as NAZIV, CODE and QUANTITY, not the SNA_ table columns.
    ''' Any failed conversion is rethrown as a plain Exception, so no partly filled item is
    ''' returned. FAZA, ORDER, NALOG_ID, REDNI_BROJ and DELETED are
    ''' never set here.
    ''' </summary>
    Public Sub New(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow)
        Try
            ID = CInt(GetValue(oRow, "ID"))
            ArticleID = CInt(GetValue(oRow, "ARTIKAL_ID"))
            ARTIKAL = CStr(GetValue(oRow, "NAZIV"))
            SIFRA = CStr(GetValue(oRow, "CODE"))
            ARTIKAL_OPIS = CStr(GetValue(oRow, "OPIS"))
            ARTICAL_IS_USLUGA = CBool(GetValue(oRow, "IS_USLUGA"))
            COUNT = CDbl(GetValue(oRow, "QUANTITY"))
            PRICE = CDbl(GetValue(oRow, "PRICE"))
            MPC = CDbl(GetValue(oRow, "MPC"))
            MPC_WITH_DISCOUNT = CDbl(GetValue(oRow, "MPC_RABAT"))
            DISCOUNT = CDbl(GetValue(oRow, "RABAT"))
            TAXES_ID = CInt(GetValue(oRow, "PDV_ID"))
            TAX_value = CDbl(GetValue(oRow, "PDV"))
            ARTIKAL_MJERA = CStr(GetValue(oRow, "JED_MJERE"))
            USER = CStr(GetValue(oRow, "USER_ASIGNED"))
            USER_ID = CInt(GetValue(oRow, "USER_ASIGNED_ID"))
            POVRATNA_NAKNADA_JED = CDbl(GetValue(oRow, "SNA_PN"))
            NC = CDbl(GetValue(oRow, "NC"))
            IS_DODATNO = CBool(GetValue(oRow, "SNA_IS_DODATNO"))
        Catch ex As Exception
            ' The new Exception keeps the caught message, but its inner exception is the caught
            ' exception's InnerException, not the caught exception itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Copies a DataRow that uses the same display-style names as the grid (NAZIV, QUANTITY,
    ''' RABAT), plus GROUP, ORDER, RED and DELETED. The order link comes from iOfferID rather than
    ''' from the row. When oRow is Nothing, the If skips every assignment, including NALOG_ID, and
    ''' the item keeps all defaults.
    ''' </summary>
    Public Sub New(ByVal oRow As DataRow, ByVal iOfferID As Integer)
        Try
            If Not oRow Is Nothing Then
                ID = CInt(GetValue(oRow, "ID"))
                ArticleID = CInt(GetValue(oRow, "ARTIKAL_ID"))
                ARTIKAL = CStr(GetValue(oRow, "NAZIV"))
                ARTIKAL_OPIS = CStr(GetValue(oRow, "OPIS"))
                ARTIKAL_OPIS2 = CStr(GetValue(oRow, "DESCRIPTION_ADDITIONAL"))
                FAZA = CStr(GetValue(oRow, "GROUP"))
                FAZA_ID = CInt(GetValue(oRow, "GROUP_ID"))
                COUNT = CDbl(GetValue(oRow, "QUANTITY"))
                PRICE = CDbl(GetValue(oRow, "PRICE"))
                MPC = CDbl(GetValue(oRow, "MPC"))
                MPC_WITH_DISCOUNT = CDbl(GetValue(oRow, "MPC_RABAT"))
                DISCOUNT = CDbl(GetValue(oRow, "RABAT"))
                TAXES_ID = CInt(GetValue(oRow, "PDV_ID"))
                TAX_value = CDbl(GetValue(oRow, "PDV"))
                NALOG_ID = iOfferID
                ORDER = CInt(GetValue(oRow, "ORDER"))
                ARTIKAL_MJERA = CStr(GetValue(oRow, "JED_MJERE"))
                REDNI_BROJ = CStr(GetValue(oRow, "RED"))
                DELETED = CBool(GetValue(oRow, "DELETED"))
                USER = CStr(GetValue(oRow, "USER_ASIGNED"))
                USER_ID = CInt(GetValue(oRow, "USER_ASIGNED_ID"))
                ARTICAL_IS_USLUGA = CBool(GetValue(oRow, "IS_USLUGA"))
                NC = CDbl(GetValue(oRow, "NC"))
                IS_DODATNO = CBool(GetValue(oRow, "SNA_IS_DODATNO"))
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the row for the current ID and overwrites members from it, including ID itself from
    ''' SNA_ID. Only the first row is used, and an empty result leaves every member unchanged.
    ''' SIFRA, DELETED, NC, POVRATNA_NAKNADA_JED and IS_DODATNO are never set here, so on a reused
    ''' object they keep their earlier values. A failed conversion stops partway, after some members
    ''' are already overwritten.
    ''' </summary>
    Public Sub Refresh()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            m_dtArtical = oDB.SERVISNINALOZIARTICAL_GetByID(ID)
            If m_dtArtical.Rows.Count > 0 Then
                ID = CInt(GetValue(m_dtArtical.Rows(0), "SNA_ID"))
                ArticleID = CInt(GetValue(m_dtArtical.Rows(0), "SNA_ART_ID"))
                ' ART_, OF_, CNT_ and TAX_ columns are read alongside the SNA_ ones, so the lookup
                ' supplies descriptive names next to stored IDs. For example, FAZA comes from
                ' OF_NAZIV and FAZA_ID from SNA_OF_ID.
                ARTIKAL = CStr(GetValue(m_dtArtical.Rows(0), "ART_NAZIV"))
                ARTIKAL_OPIS = CStr(GetValue(m_dtArtical.Rows(0), "SNA_ART_OPIS"))
                ARTIKAL_OPIS2 = CStr(GetValue(m_dtArtical.Rows(0), "SNA_ART_OPIS2"))
                ARTICAL_IS_USLUGA = CBool(GetValue(m_dtArtical.Rows(0), "ART_IS_USLUGA"))
                FAZA = CStr(GetValue(m_dtArtical.Rows(0), "OF_NAZIV"))
                FAZA_ID = CInt(GetValue(m_dtArtical.Rows(0), "SNA_OF_ID"))
                COUNT = CDbl(GetValue(m_dtArtical.Rows(0), "SNA_COUNT"))
                PRICE = CDbl(GetValue(m_dtArtical.Rows(0), "SNA_PRICE"))
                DISCOUNT = CDbl(GetValue(m_dtArtical.Rows(0), "SNA_DISCOUNT"))
                TAXES_ID = CInt(GetValue(m_dtArtical.Rows(0), "SNA_TAX_ID"))
                TAX_value = CDbl(GetValue(m_dtArtical.Rows(0), "TAX_VALUE"))
                OFFER = CStr(GetValue(m_dtArtical.Rows(0), "CNT_NAME"))
                NALOG_ID = CInt(GetValue(m_dtArtical.Rows(0), "SNA_SN_ID"))
                ORDER = CInt(GetValue(m_dtArtical.Rows(0), "SNA_ORDER"))
                ARTIKAL_MJERA = CStr(GetValue(m_dtArtical.Rows(0), "SNA_MJERA"))
                REDNI_BROJ = CStr(GetValue(m_dtArtical.Rows(0), "SNA_ORDER_LABEL"))
                USER = CStr(GetValue(m_dtArtical.Rows(0), "USER_WORKED"))
                USER_ID = CInt(GetValue(m_dtArtical.Rows(0), "SNA_USR_ID"))
                MPC = CDbl(GetValue(m_dtArtical.Rows(0), "SNA_MPC"))
                MPC_WITH_DISCOUNT = CDbl(GetValue(m_dtArtical.Rows(0), "SNA_MPC_WITH_DISCOUNT"))
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' The data layer receives the whole object and returns the new key, which replaces ID. No
    ''' Refresh follows, so FAZA, OFFER and the other name fields stay as they were before the call.
    ''' </summary>
    Public Sub Insert()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            ID = oDB.SERVISNINALOZIARTICAL_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Passes the whole object and reloads nothing afterwards, unlike SER_Status.Update, which ends
    ''' with Refresh.
    ''' </summary>
    Public Sub Update()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.SERVISNINALOZIARTICAL_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Only ID is sent. The object's members are left as they were, so it still holds the line's
    ''' values after the call returns.
    ''' </summary>
    Public Sub Delete()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.SERVISNINALOZIARTICAL_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
