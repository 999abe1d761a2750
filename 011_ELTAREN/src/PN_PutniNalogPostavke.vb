' Loads the settings row for the PN records when constructed and exposes its columns as
' properties, plus a BASE_Company for the configured company. The constructor fetches the table
' through DAL_DB_PUTNI_NALOZI and hands the first row to SetData, which maps the columns and
' builds the company. Failures depend on the stage. An empty table or a load error reaches the
' caller as an exception. Errors inside SetData are shown to the user and go no further, which can
' leave the object partly filled.
Imports DRATATO
Imports DRATATO.mod_Global

Public Class PN_PutniNalogPostavke
    Private m_COMPANY As BASE_Company
    Private m_COMPANY_ID As Integer

    Private m_KN_KM As Double
    Private m_DNEVNICA As Double
    Private m_DNEVNICE_HALF As Integer
    Private m_DNEVNICA_FOOL As Integer

    Private m_IZVJESTAJ_DANA As Integer
    Private m_TROSAK_TERETI As String
    Private m_COMPANY_MULTI As Boolean
    Private m_DRZAVA_ID As Integer

    Private m_VALUTA_ID As Integer
    Public ISPIS_NAPOMENA As Boolean
    Public Property DRZAVA_ID() As Integer
        Get
            Return m_DRZAVA_ID
        End Get
        Set(ByVal Value As Integer)
            m_DRZAVA_ID = Value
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

    Public Property COMPANY_MULTI() As Boolean
        Get
            Return m_COMPANY_MULTI
        End Get
        Set(ByVal Value As Boolean)
            m_COMPANY_MULTI = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing when PNP_COMPANY_ID is zero or negative, because SetData then only shows a message.
    ''' </summary>
    Public Property COMPANY() As BASE_Company
        Get
            Return m_COMPANY
        End Get
        Set(ByVal Value As BASE_Company)
            m_COMPANY = Value
        End Set
    End Property
    Public Property TROSAK_TERETI() As String
        Get
            Return m_TROSAK_TERETI
        End Get
        Set(ByVal Value As String)
            m_TROSAK_TERETI = Value
        End Set
    End Property

    Public Property DNEVNICE_HALF() As Integer
        Get
            Return m_DNEVNICE_HALF
        End Get
        Set(ByVal Value As Integer)
            m_DNEVNICE_HALF = Value
        End Set
    End Property
    Public Property IZVJESTAJ_DANA() As Integer
        Get
            Return m_IZVJESTAJ_DANA
        End Get
        Set(ByVal Value As Integer)
            m_IZVJESTAJ_DANA = Value
        End Set
    End Property
    Public Property DNEVNICA_FOOL() As Integer
        Get
            Return m_DNEVNICA_FOOL
        End Get
        Set(ByVal Value As Integer)
            m_DNEVNICA_FOOL = Value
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

    Public Property KN_KM() As Double
        Get
            Return m_KN_KM
        End Get
        Set(ByVal Value As Double)
            m_KN_KM = Value
        End Set
    End Property


    Public Property COMPANY_ID() As Integer
        Get
            Return m_COMPANY_ID
        End Get
        Set(ByVal Value As Integer)
            m_COMPANY_ID = Value
        End Set
    End Property
    ''' <summary>
    ''' Only the first row of the settings table is used; any further rows are ignored.
    ''' </summary>
    Public Sub New()
        Try
            Dim dt As DataTable
            Dim dal As New DAL_DB_PUTNI_NALOZI(G_ConString)
            dt = dal.PN_PUTNINALOGPOSTAVKE_GET
            If dt.Rows.Count > 0 Then
                Me.SetData(dt.Rows(0))
            Else
                ' Raised inside the Try, so it reaches the caller through the Catch below as a new
                ' Exception with the same message.
                Throw New Exception("NEMA POSTAVKI!")
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
    ''' <summary>
    ''' The row is typed Object and passed straight to GetValue. The method is public, so calling it
    ''' again with another row remaps every field and rebuilds COMPANY.
    ''' </summary>
    Public Sub SetData(ByVal roTeamRow As Object)
        Try
            Me.COMPANY_ID = GetValue(roTeamRow, "PNP_COMPANY_ID")
            ' DNEVNICA here and VALUTA_ID below are read from DRZ_ columns, so the settings result
            ' must carry those alongside the PNP_ columns.
            Me.DNEVNICA = GetValue(roTeamRow, "DRZ_DNEVNICA")
            Me.KN_KM = GetValue(roTeamRow, "PNP_KN_KM")
            Me.TROSAK_TERETI = GetValue(roTeamRow, "PNP_TROSAK_TERETI")
            Me.IZVJESTAJ_DANA = GetValue(roTeamRow, "PNP_IZVJESTAJ_DANA")


            Me.DNEVNICA_FOOL = GetValue(roTeamRow, "PNP_DNEVNICA_FOOL")
            Me.DNEVNICE_HALF = GetValue(roTeamRow, "PNP_DNEVNICA_HALF")

            Me.COMPANY_MULTI = GetValue(roTeamRow, "PNP_COMPANY_MULTI")
            ' Assigned to the fields directly, which has the same effect as the properties because
            ' their setters only store the value.
            Me.m_DRZAVA_ID = GetValue(roTeamRow, "PNP_DRZ_ID")

            Me.m_VALUTA_ID = GetValue(roTeamRow, "DRZ_VAL_ID")
            Me.ISPIS_NAPOMENA = GetValue(roTeamRow, "PNP_ISPIS_NAPOMENA")


            ' Example: a PNP_COMPANY_ID of 5 builds the company object for key 5. A value of 0
            ' leaves COMPANY as Nothing and only informs the user.
            If Me.COMPANY_ID > 0 Then
                Me.COMPANY = New BASE_Company(Me.COMPANY_ID, "")
            Else
                MessageBox.Show("Nije postavljena firma!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            ' Exceptions end here instead of propagating, so the constructor completes even if a
            ' column read fails. Fields set before the failure keep their values, and later ones
            ' stay at their defaults.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

End Class
