' Represents one article line attached to an operation and syncs it with DAL_DB_SERVIS. An
' instance is built in one of four ways: empty, from an ID that Refresh loads from the database,
' or from a grid row or data row. The grid and data rows use plain column names (ID, ARTIKAL_ID,
' QUANTITY, PDV_ID), while the database query uses SNOA_-prefixed and joined names. Insert stores
' the returned key in ID, and Refresh, Update and Delete all work from whatever ID currently
' holds.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.mod_Global

Public Class SER_OperacijaArticleItem
    Dim m_oDB As DAL_DB_SERVIS
    ''' <summary>
    ''' Holds the table from the last Refresh; it is overwritten on each call and read only inside
    ''' Refresh.
    ''' </summary>
    Dim m_dtArtical As DataTable
    Public ID As Integer
    Public ARTIKAL As String
    Public ARTIKAL_OPIS As String
    Public SIFRA As String
    Public NC As Double
    Public PRICE As Double
    Public COUNT As Double
    Public ArticleID As Integer
    Public TEHNOLOGIJA As String
    Public OPERACIJA_ID As Integer
    Public ARTIKAL_MJERA As String
    Public DELETED As Boolean
    Public USER_ID As Integer
    Public USER As String
    Public ARTICAL_IS_USLUGA As Boolean
    Public TAX_ID As Integer
    Public TAX_VALUE As Double
    Public ART_MANUFACTURER_CODE As String
    Public ART_SIFRA_DOBAVLJACA As String


    Public Sub New(ByVal iID As Integer)
        ID = iID
        ' ID has to be set before Refresh, because Refresh looks the record up by it.
        Refresh()
    End Sub

    Public Sub New()
    End Sub

    Public Sub New(ByVal oRow As UltraGridRow)

        ' An exception while reading is swallowed. Fields copied before the failing column keep
        ' their values, the rest stay at defaults, and the caller gets no error.
        Try
            ID = GetValue(oRow, "ID")
            ArticleID = GetValue(oRow, "ARTIKAL_ID")
            ARTIKAL = GetValue(oRow, "NAZIV")
            SIFRA = GetValue(oRow, "CODE")
            ARTIKAL_OPIS = GetValue(oRow, "OPIS")
            ARTICAL_IS_USLUGA = GetValue(oRow, "IS_USLUGA")
            COUNT = GetValue(oRow, "QUANTITY")
            PRICE = GetValue(oRow, "PRICE")
            NC = GetValue(oRow, "NC")
            ARTIKAL_MJERA = GetValue(oRow, "JED_MJERE")
            DELETED = GetValue(oRow, "DELETED")
            TAX_ID = GetValue(oRow, "PDV_ID")

        Catch ex As Exception
        End Try
    End Sub

    Public Sub New(ByVal oRow As DataRow, ByVal iID As Integer)

        Try
            ' A Nothing row returns an all-default object. OPERACIJA_ID also stays 0 because it is
            ' assigned only after this check.
            If oRow Is Nothing Then
                Exit Sub
            Else
                ' OPERACIJA_ID comes from the caller, not from the row, because the row columns
                ' carry no operation key.
                OPERACIJA_ID = iID
                ID = GetValue(oRow, "ID")
                ArticleID = GetValue(oRow, "ARTIKAL_ID")
                ARTIKAL = GetValue(oRow, "NAZIV")
                SIFRA = GetValue(oRow, "CODE")
                ARTIKAL_OPIS = GetValue(oRow, "OPIS")
                ARTICAL_IS_USLUGA = GetValue(oRow, "IS_USLUGA")
                COUNT = GetValue(oRow, "QUANTITY")
                PRICE = GetValue(oRow, "PRICE")
                NC = GetValue(oRow, "NC")
                ARTIKAL_MJERA = GetValue(oRow, "JED_MJERE")
                TAX_ID = GetValue(oRow, "PDV_ID")
                DELETED = GetValue(oRow, "DELETED")
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    Public Sub Refresh()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try

            ' Only the first row is copied. When none comes back, the fields keep their current
            ' values and no error is raised.
            m_dtArtical = oDB.SERVISNINALOZI_OPERACIJE_ARTIKLI_GetByID(ID)
            If m_dtArtical.Rows.Count > 0 Then

                ' SIFRA, NC, DELETED, TAX_ID and TAX_VALUE are not set here, so after Refresh they
                ' keep whatever the instance held before.
                ArticleID = GetValue(m_dtArtical.Rows(0), "SNOA_ART_ID")
                ARTIKAL = GetValue(m_dtArtical.Rows(0), "ART_NAZIV")
                ARTIKAL_OPIS = GetValue(m_dtArtical.Rows(0), "SNOA_ART_OPIS")
                ARTICAL_IS_USLUGA = GetValue(m_dtArtical.Rows(0), "ART_IS_USLUGA")
                TEHNOLOGIJA = GetValue(m_dtArtical.Rows(0), "TEH_NAZIV")
                OPERACIJA_ID = GetValue(m_dtArtical.Rows(0), "SNOA_SNO_ID")
                COUNT = GetValue(m_dtArtical.Rows(0), "SNOA_COUNT")
                PRICE = GetValue(m_dtArtical.Rows(0), "SNOA_VPC")
                ARTIKAL_MJERA = GetValue(m_dtArtical.Rows(0), "SNOA_JM")
            Else

                Exit Sub
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Insert()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)

        Try
            ' The object itself is passed, so its fields must be filled first. The returned key
            ' replaces ID for later Update, Delete or Refresh calls.
            ID = oDB.SERVISNINALOZI_OPERACIJE_ARTIKLI_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)

        Try
            oDB.SERVISNINALOZI_OPERACIJE_ARTIKLI_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)

        Try
            ' Removes by ID only, and the instance keeps its field values afterwards.
            oDB.SERVISNINALOZI_OPERACIJE_ARTIKLI_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class

'SER_ServisOperacijeArticle
