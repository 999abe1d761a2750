' Holds one article line attached to an operation (article identity, quantity, prices, unit, tax
' and a deleted flag) as public fields. The fields can be filled from a grid row, from a DataRow
' together with an operation ID, or by a database lookup on ID. Insert, Update and Delete then
' pass the object or its ID to the normative data layer, each opening its own data-layer instance
' on G_ConString. Insert must run first for a new line, because it is what assigns ID for later
' Update and Delete calls.
Imports DRATATO

Public Class PRO_NormativOperacijaArticleItem
    Dim m_oDB As DAL_DB_NORMATIV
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

    ''' <summary>
    ''' Sets ID before calling Refresh, because Refresh looks the line up by ID.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Fields are assigned in order, and any failure is swallowed, so fields after a failing column
    ''' keep their defaults. OPERACIJA_ID is not set here, and PRICE comes from the PRICE column
    ''' rather than VPC.
    ''' </summary>
    Public Sub New(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow)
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

    ''' <summary>
    ''' A Nothing row leaves every field at its default, including OPERACIJA_ID.
    ''' </summary>
    Public Sub New(ByVal oRow As DataRow, ByVal iID As Integer)
        Try
            If oRow IsNot Nothing Then
                OPERACIJA_ID = iID
                ID = GetValue(oRow, "ID")
                ArticleID = GetValue(oRow, "ARTIKAL_ID")
                ARTIKAL = GetValue(oRow, "NAZIV")
                SIFRA = GetValue(oRow, "CODE")
                ARTIKAL_OPIS = GetValue(oRow, "OPIS")
                ARTICAL_IS_USLUGA = GetValue(oRow, "IS_USLUGA")
                COUNT = GetValue(oRow, "QUANTITY")
                PRICE = GetValue(oRow, "VPC")
                NC = GetValue(oRow, "NC")
                ARTIKAL_MJERA = GetValue(oRow, "JED_MJERE")
                TAX_ID = GetValue(oRow, "PDV_ID")
                DELETED = GetValue(oRow, "DELETED")
            End If
        Catch ex As Exception
            ' Callers receive a new Exception carrying only the original message and inner
            ' exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Only the first returned row is read, and an empty result leaves every field unchanged.
    ''' SIFRA, NC, TAX_ID and DELETED are never read here, so they keep their earlier values.
    ''' </summary>
    Public Sub Refresh()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            m_dtArtical = oDB.SERVISNINALOZI_OPERACIJE_ARTIKLI_GetByID(ID)
            If m_dtArtical.Rows.Count > 0 Then
                ArticleID = GetValue(m_dtArtical.Rows(0), "SNOA_ART_ID")
                ARTIKAL = GetValue(m_dtArtical.Rows(0), "ART_NAZIV")
                ARTIKAL_OPIS = GetValue(m_dtArtical.Rows(0), "SNOA_ART_OPIS")
                ARTICAL_IS_USLUGA = GetValue(m_dtArtical.Rows(0), "ART_IS_USLUGA")
                TEHNOLOGIJA = GetValue(m_dtArtical.Rows(0), "TEH_NAZIV")
                OPERACIJA_ID = GetValue(m_dtArtical.Rows(0), "SNOA_SNO_ID")
                COUNT = GetValue(m_dtArtical.Rows(0), "SNOA_COUNT")
                PRICE = GetValue(m_dtArtical.Rows(0), "SNOA_VPC")
                ARTIKAL_MJERA = GetValue(m_dtArtical.Rows(0), "SNOA_JM")
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Insert()
        Dim oDB As New DAL_DB_NORMATIV(G_ConString)
        Try
            ' The returned key replaces ID, so later Update and Delete calls target the inserted
            ' record.
            ID = oDB.NORMATIV_OPERACIJE_ARTIKLI_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim oDB As New DAL_DB_NORMATIV(G_ConString)
        Try
            oDB.NORMATIV_OPERACIJE_ARTIKLI_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim oDB As New DAL_DB_NORMATIV(G_ConString)
        Try
            ' Only ID is passed, so the other fields do not matter when deleting.
            oDB.NORMATIV_OPERACIJE_ARTIKLI_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
