' Holds one article line of an offer in memory and moves it to and from the finance database. An
' item is filled in one of two ways: the DataRow constructor reads a row the caller has already
' loaded for an offer, and Refresh queries by ID and reads differently named columns. Insert,
' Update and Delete each create a new data-access object from the global connection string and
' pass it the whole item or its ID. Insert writes the returned key back into ID, which Refresh and
' Delete then use to find the record. Every database method, and the DataRow constructor, rethrows
' failures as a new Exception.
Imports System.Data
Imports DRATATO.mod_Global

Public Class FIN_OfferArticalItem
    Dim m_oDB As DAL_DB_FINANCE
    ''' <summary>
    ''' Table from the last Refresh call; only its first row is read.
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
	Private m_OFFER As String
	Private m_OFFER_ID As Integer
	Private m_ORDER As Integer
	Private m_ID As Integer
	Private m_ARTIKAL_MJERA As String
	Private m_REDNI_BROJ As String
    Private m_DELETED As Boolean
    Private m_ARTIKAL_OPIS2 As String

    Property ARTIKAL_OPIS2() As String
        Get
            Return m_ARTIKAL_OPIS2
        End Get
        Set(ByVal value As String)
            m_ARTIKAL_OPIS2 = value
        End Set
    End Property

    Public Property DELETED() As Boolean
        Get
            Return Me.m_DELETED
        End Get
        Set(ByVal Value As Boolean)
            Me.m_DELETED = Value
        End Set
    End Property

    Public Property REDNI_BROJ() As String
        Get
            Return Me.m_REDNI_BROJ
        End Get
        Set(ByVal Value As String)
            Me.m_REDNI_BROJ = Value
        End Set
    End Property

    Public Property ARTIKAL_MJERA() As String
		Get
			Return Me.m_ARTIKAL_MJERA
		End Get
		Set(ByVal Value As String)
			Me.m_ARTIKAL_MJERA = Value
		End Set
	End Property

	Public Property ID() As Integer
		Get
			Return Me.m_ID
		End Get
		Set(ByVal Value As Integer)
			Me.m_ID = Value
		End Set
	End Property

	Public Property ORDER() As Integer
		Get
			Return Me.m_ORDER
		End Get
		Set(ByVal Value As Integer)
			Me.m_ORDER = Value
		End Set
	End Property

	Public Property OFFER_ID() As Integer
		Get
			Return Me.m_OFFER_ID
		End Get
		Set(ByVal Value As Integer)
			Me.m_OFFER_ID = Value
		End Set
	End Property

	Public Property OFFER() As String
		Get
			Return Me.m_OFFER
		End Get
		Set(ByVal Value As String)
			Me.m_OFFER = Value
		End Set
	End Property

	Public Property COUNT() As Double
		Get
			Return Me.m_COUNT
		End Get
		Set(ByVal Value As Double)
			Me.m_COUNT = Value
		End Set
	End Property

	Public Property FAZA_ID() As Integer
		Get
			Return Me.m_FAZA_ID
		End Get
		Set(ByVal Value As Integer)
			Me.m_FAZA_ID = Value
		End Set
	End Property

	Public Property ARTIKAL() As String
		Get
			Return Me.m_ARTIKAL
		End Get
		Set(ByVal Value As String)
			Me.m_ARTIKAL = Value
		End Set
	End Property

	Public Property SIFRA() As String
		Get
			Return Me.m_SIFRA
		End Get
		Set(ByVal Value As String)
			Me.m_SIFRA = Value
		End Set
	End Property

	Public Property FAZA() As String
		Get
			Return Me.m_FAZA
		End Get
		Set(ByVal Value As String)
			Me.m_FAZA = Value
		End Set
	End Property

	Public Property ARTIKAL_OPIS() As String
		Get
			Return Me.m_ARTIKAL_OPIS
		End Get
		Set(ByVal Value As String)
			Me.m_ARTIKAL_OPIS = Value
		End Set
	End Property

	Public Property PRICE() As Double
		Get
			Return Me.m_PRICE
		End Get
		Set(ByVal Value As Double)
			Me.m_PRICE = Value
		End Set
	End Property

	Public Property ArticleID() As Integer
		Get
			Return Me.m_ArticleID
		End Get
		Set(ByVal Value As Integer)
			Me.m_ArticleID = Value
		End Set
	End Property

	Public Property DISCOUNT() As Double
		Get
			Return Me.m_DISCOUNT
		End Get
		Set(ByVal Value As Double)
			Me.m_DISCOUNT = Value
		End Set
	End Property

	Public Property TAXES_ID() As Integer
		Get
			Return Me.m_TAXES_ID
		End Get
		Set(ByVal Value As Integer)
			Me.m_TAXES_ID = Value
		End Set
	End Property

	Public Property TAX_value() As Double
		Get
			Return Me.m_TAX_value
		End Get
		Set(ByVal Value As Double)
			Me.m_TAX_value = Value
		End Set
    End Property

    ''' <summary>
    ''' Public fields set only by the DataRow constructor; Refresh leaves them unchanged.
    ''' </summary>
    Public POVRATNA_NAKNADA_JED As Double
    Public MPC As Double
    Public MPC_WITH_DISCOUNT As Double
    Public PRICE_NABAVA As Double

	''' <summary>
	''' ID is set before Refresh because Refresh looks the item up by Me.ID.
	''' </summary>
	Public Sub New(ByVal iID As Integer)
		Me.ID = iID
		Refresh()
	End Sub
    ''' <summary>
    ''' Leaves every field at its default, with ID 0, so the item can be filled in and passed to
    ''' Insert.
    ''' </summary>
    Public Sub New()
    End Sub

	''' <summary>
	''' Maps columns from an offer's item row onto the properties. The offer ID comes from the
	''' caller, not from the row, and OFFER is not set here. A Nothing row leaves every field at its
	''' default.
	''' </summary>
	Public Sub New(ByVal oRow As DataRow, ByVal iOfferID As Integer)
		Try
			If Not oRow Is Nothing Then
                Me.ID = GetValue(oRow, "ID")
                Me.ArticleID = GetValue(oRow, "ARTIKAL_ID")
                Me.ARTIKAL = GetValue(oRow, "NAZIV")
				Me.ARTIKAL_OPIS = GetValue(oRow, "OPIS")
                Me.ARTIKAL_OPIS2 = GetValue(oRow, "DESCRIPTION_ADDITIONAL")
                Me.FAZA = GetValue(oRow, "GROUP")
                Me.FAZA_ID = GetValue(oRow, "GROUP_ID")
                Me.COUNT = GetValue(oRow, "QUANTITY")
                Me.PRICE = GetValue(oRow, "PRICE")
                Me.DISCOUNT = GetValue(oRow, "RABAT")
                Me.TAXES_ID = GetValue(oRow, "PDV_ID")
                Me.TAX_value = GetValue(oRow, "PDV")
                Me.OFFER_ID = iOfferID
                Me.ORDER = GetValue(oRow, "ORDER")
                Me.ARTIKAL_MJERA = GetValue(oRow, "JED_MJERE")
                Me.REDNI_BROJ = GetValue(oRow, "RED")
                Me.DELETED = GetValue(oRow, "DELETED")

                Me.POVRATNA_NAKNADA_JED = GetValue(oRow, "ART_PN")
                Me.MPC = GetValue(oRow, "MPC")
                Me.MPC_WITH_DISCOUNT = GetValue(oRow, "MPC_RABAT")
                Me.PRICE_NABAVA = GetValue(oRow, "PRICE_NABAVA")
            End If
		Catch ex As Exception
			' The new exception keeps the message and the original inner exception, but ex itself
			' is not attached, so its stack trace is lost to callers.
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub

    ''' <summary>
    ''' Reloads the item by Me.ID. If no row comes back, every property keeps its current value.
    ''' These column names differ from the DataRow constructor's mapping, so a change to one mapping
    ''' does not carry over to the other. DELETED and the public price fields are not touched here.
    ''' </summary>
    Public Sub Refresh()
        Dim oFin As New DAL_DB_FINANCE(G_ConString)
		Try
			m_dtArtical = oFin.OFFERARTICAL_GetByID(Me.ID)
			If m_dtArtical.Rows.Count > 0 Then
				' ID is overwritten from the row's OA_ID, so it follows whatever key the query
				' returns.
				Me.ID = GetValue(m_dtArtical.Rows(0), "OA_ID")
				Me.ArticleID = GetValue(m_dtArtical.Rows(0), "OA_ART_ID")
				Me.ARTIKAL = GetValue(m_dtArtical.Rows(0), "ART_NAZIV")
				Me.ARTIKAL_OPIS = GetValue(m_dtArtical.Rows(0), "OA_ART_OPIS")
                Me.ARTIKAL_OPIS2 = GetValue(m_dtArtical.Rows(0), "OA_ART_OPIS2")
                Me.FAZA = GetValue(m_dtArtical.Rows(0), "OF_NAZIV")
				Me.FAZA_ID = GetValue(m_dtArtical.Rows(0), "OA_OF_ID")
				Me.COUNT = GetValue(m_dtArtical.Rows(0), "OA_COUNT")
				Me.PRICE = GetValue(m_dtArtical.Rows(0), "OA_PRICE")
				Me.DISCOUNT = GetValue(m_dtArtical.Rows(0), "OA_DISCOUNT")
				Me.TAXES_ID = GetValue(m_dtArtical.Rows(0), "OA_TAX_ID")
				Me.TAX_value = GetValue(m_dtArtical.Rows(0), "TAX_VALUE")
				' OFFER is set only here, never by the DataRow constructor.
				Me.OFFER = GetValue(m_dtArtical.Rows(0), "CNT_NAME")
				Me.OFFER_ID = GetValue(m_dtArtical.Rows(0), "OA_OFF_ID")
				Me.ORDER = GetValue(m_dtArtical.Rows(0), "OA_ORDER")
				Me.ARTIKAL_MJERA = GetValue(m_dtArtical.Rows(0), "OA_MJERA")
                Me.REDNI_BROJ = GetValue(m_dtArtical.Rows(0), "OA_ORDER_LABEL")
            End If
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub

	''' <summary>
	''' Passes the whole object to the data layer and stores the returned value as ID. For example,
	''' a return of 42 makes later Refresh and Delete calls act on record 42.
	''' </summary>
	Public Sub Insert()
        Dim oFin As New DAL_DB_FINANCE(G_ConString)
        Try
            Me.ID = oFin.OFFERARTICAL_Insert(Me)
        Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub

	''' <summary>
	''' Sends the current property values as they are; nothing is reloaded afterwards.
	''' </summary>
	Public Sub Update()
        Dim oFin As New DAL_DB_FINANCE(G_ConString)
        Try
            oFin.OFFERARTICAL_Update(Me)
        Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub

	''' <summary>
	''' Passes only ID. The in-memory fields, including DELETED, stay as they were after the call.
	''' </summary>
	Public Sub Delete()
        Dim oFin As New DAL_DB_FINANCE(G_ConString)
        Try
            oFin.OFFERARTICAL_Delete(Me.ID)
        Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Sub

End Class
