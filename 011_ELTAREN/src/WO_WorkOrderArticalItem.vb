' Holds one article line of a work order (name, code, two descriptions, quantity, price, unit,
' norm) and moves it between grid rows, data rows and the database. An instance is filled by one
' of four constructors: by ID, which loads through Refresh; from an UltraGridRow; from a DataRow
' plus a work order ID; or left empty. Insert, Update and Delete each create their own
' DAL_DB_WORK_ORDER on G_ConString and hand it either the whole object or just its ID. Insert
' stores the key it gets back in ID, so a later Update or Delete on the same instance targets the
' new row.
Imports DRATATO.mod_Global
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.mod_Enums
Imports System.Data.SqlClient

Public Class WO_WorkOrderArticalItem

    ' --------------------------------------------------------------------------------
    ' Declarations...
    ' --------------------------------------------------------------------------------
    Private m_oDB As DAL_DB_WORK_ORDER  ' DB...
    ''' <summary>
    ''' Filled by Refresh with the rows returned for the current ID; only the first row is read.
    ''' </summary>
    Private m_dtArtical As DataTable    ' Lokalna kopija...

    ''' <summary>
    ''' Assigned only by the DataRow constructor; the other constructors and Refresh leave it zero.
    ''' </summary>
    Public WO_ID As Integer
    Public NORMATIV_ID As Integer
    Public NORM_NAME As String
    Public ARTIKAL_ID As Integer

    ' --------------------------------------------------------------------------------
    ' PRIVATE MEMBER
    ' --------------------------------------------------------------------------------
    Private m_ARTIKAL As String
    Private m_ARTIKAL_OPIS As String
    Private m_SIFRA As String
    Private m_PRICE As Double
    Private m_COUNT As Double
    Private m_ID As Integer
    Private m_ARTIKAL_MJERA As String
    Private m_DELETED As Boolean
    Private m_ARTIKAL_OPIS2 As String

    ''' <summary>
    ''' Filled from the DELETED column by the DataRow constructor only.
    ''' </summary>
    Public DELETED As Boolean

    ' --------------------------------------------------------------------------------
    ' PUBLIC MEMBER
    ' --------------------------------------------------------------------------------
    Public Property ARTIKAL_OPIS2() As String
        Get
            Return m_ARTIKAL_OPIS2
        End Get
        Set(ByVal value As String)
            m_ARTIKAL_OPIS2 = value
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

    Public Property COUNT() As Double
        Get
            Return m_COUNT
        End Get
        Set(ByVal value As Double)
            m_COUNT = value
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

    ''' <summary>
    ''' ID has to be assigned before Refresh runs, because Refresh looks the row up by it.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Reads grid columns by name. Any exception is swallowed, so fields read before the failing
    ''' column keep their values and later ones stay at defaults. PRICE, ARTIKAL_OPIS2, WO_ID and
    ''' DELETED are never set from the grid.
    ''' </summary>
    Public Sub New(ByVal oRow As UltraGridRow)
        Try
            ID = GetValue(oRow, "ID")
            ARTIKAL_ID = GetValue(oRow, "ARTIKAL_ID")
            ARTIKAL = GetValue(oRow, "NAZIV")
            SIFRA = GetValue(oRow, "CODE")
            ARTIKAL_OPIS = GetValue(oRow, "OPIS")
            COUNT = GetValue(oRow, "QUANTITY")
            ARTIKAL_MJERA = GetValue(oRow, "JED_MJERE")
            NORMATIV_ID = GetValue(oRow, "NORMATIV_ID")
            NORM_NAME = GetValue(oRow, "NORM_NAME")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A Nothing row leaves every field at its default. The column names here are plain (NAZIV,
    ''' QUANTITY, PRICE), unlike the WOA_ prefixed names that Refresh reads.
    ''' </summary>
    Public Sub New(ByVal oRow As DataRow, ByVal iWO_ID As Integer)
        Try
            If oRow IsNot Nothing Then
                ID = GetValue(oRow, "ID")
                ARTIKAL_ID = GetValue(oRow, "ARTIKAL_ID")
                ARTIKAL = GetValue(oRow, "NAZIV")
                ARTIKAL_OPIS = GetValue(oRow, "OPIS")
                ARTIKAL_OPIS2 = GetValue(oRow, "DESCRIPTION_ADDITIONAL")
                COUNT = GetValue(oRow, "QUANTITY")
                PRICE = GetValue(oRow, "PRICE")
                ARTIKAL_MJERA = GetValue(oRow, "JED_MJERE")
                NORMATIV_ID = GetValue(oRow, "NORMATIV_ID")
                WO_ID = iWO_ID
                DELETED = GetValue(oRow, "DELETED")
            End If
        Catch ex As Exception
            ' Rebuilds the exception from the message and inner exception, so callers get a new
            ' exception object rather than the original one.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Refresh()
        Dim oDB As New DAL_DB_WORK_ORDER(G_ConString)

        Try
            m_dtArtical = oDB.WORKORDERARTICAL_GetByID(ID)

            ' When no row matches, every property keeps the value it had before the call.
            If m_dtArtical.Rows.Count > 0 Then
                ' ID is overwritten from WOA_ID in the loaded row.
                ID = GetValue(m_dtArtical.Rows(0), "WOA_ID")
                ARTIKAL_ID = GetValue(m_dtArtical.Rows(0), "WOA_ART_ID")
                ARTIKAL = GetValue(m_dtArtical.Rows(0), "ART_NAZIV")
                ARTIKAL_OPIS = GetValue(m_dtArtical.Rows(0), "WOA_ART_OPIS")
                ARTIKAL_OPIS2 = GetValue(m_dtArtical.Rows(0), "WOA_ART_OPIS2")
                COUNT = GetValue(m_dtArtical.Rows(0), "WOA_COUNT")
                PRICE = GetValue(m_dtArtical.Rows(0), "WOA_PRICE")
                NORM_NAME = GetValue(m_dtArtical.Rows(0), "NORM_NAME")
                NORMATIV_ID = GetValue(m_dtArtical.Rows(0), "WOA_NORM_ID")
                ARTIKAL_MJERA = GetValue(m_dtArtical.Rows(0), "WOA_MJERA")
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Insert()
        Dim oDB As New DAL_DB_WORK_ORDER(G_ConString)
        Try
            ' The data layer reads the fields from this object, and the key it returns replaces
            ' ID.
            ID = oDB.WORKORDERARTICAL_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim oDB As New DAL_DB_WORK_ORDER(G_ConString)
        Try
            oDB.WORKORDERARTICAL_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim oDB As New DAL_DB_WORK_ORDER(G_ConString)
        Try
            ' Only the key is passed to the data layer; the other fields play no part in the
            ' delete.
            oDB.WORKORDERARTICAL_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
