' Holds one STROJEVIOPREMA record as public fields and moves it to and from the database through
' DAL_DB_SERVIS. Every data method first builds a new DAL_DB_SERVIS from G_ConString and then
' makes a single call on it. Refresh loads the record named by SO_ID. Insert stores the ID it gets
' back, so a later Refresh, Update or Delete works on the new row. The ID constructor loads at
' once, while the empty constructor leaves every field at its default.
Imports DRATATO

Public Class SER_STROJEVIOPREMA
    ''' <summary>
    ''' Replaced on every data call, so no connection state carries over from one call to the next.
    ''' </summary>
    Private m_oDB As DAL_DB_SERVIS

    Public SO_ID As Integer
    Public SO_NAZIV As String
    Public SO_SIFRA As String
    Public SO_SERIJSKI_BROJ As String
    Public SO_COMPANY_ID_PROIZVEO As Integer
    Public SO_COMPANY_ID_DOBAVLJAC As Integer
    Public COMPANY_DOBAVLJAC As String
    Public COMPANY_PROIZVEO As String
    Public SO_TIP_ID As Integer
    Public SOT_NAZIV As String
    Public SO_LOKACIJA_ID As Integer
    Public SOL_NAZIV As String
    Public SO_DATUM_NABAVA As Date
    Public SO_DATUM_RAZDUZENJA As Date
    Public SO_DATUM_ZADUTENJA As Date
    Public SO_ACTIVE As Boolean
    Public SO_OZNAKA As String
    Public SO_KARAKTERISTIKE As String
    Public SO_NAPOMENA As String
    Public SO_URA As String
    Public SO_INVENTARSKI_BR As String
    Public SO_USER_ID_ASSIGNED As Integer
    Public USER_ASSIGNED As String

    Public SO_PRICE_NABAVA As Double
    Public SO_PRICE_SAT_NABAVA As Double
    Public SO_PRICE_SAT_VPC As Double

    Public SO_DATUM_NEXT_NADZOR As Date
    Public SO_DATUM_NEXT_VALIDACIJA As Date

    Public SO_SASTAVNI_DJELOVI As String
    Public SO_PLAN_ODRZAVANJA As String
    Public SO_GODINA_PROIZVODNJE As Integer

    ''' <summary>
    ''' Returns an empty string unless SO_NAZIV has text. In Visual Basic, Nothing compares equal to
    ''' "", so a name of Nothing also gives "". Otherwise the result is a line break, the label and
    ''' the name.
    ''' </summary>
    Public Function GetVoziloData() As String
        Dim strResult As String = ""

        Try
            If Me.SO_NAZIV <> "" Then
                Dim xText As String = "Naziv:"
                ' The label starts as "Naziv:" and is passed through
                ' mod_Language.SetControlStaticText with key SER_PREDMET_MARKA before it is used.
                mod_Language.SetControlStaticText(xText, "SER_PREDMET_MARKA", True)
                strResult &= vbCrLf & xText & " " & Me.SO_NAZIV
            End If

        Catch ex As Exception

        End Try

        Return strResult
    End Function

    ''' <summary>
    ''' SO_ID must be set first. If no row matches, every field keeps its previous value. Only the
    ''' first row is read.
    ''' </summary>
    Public Sub Refresh()
        m_oDB = New DAL_DB_SERVIS(G_ConString)
        Try
            Dim oDT As DataTable = m_oDB.STROJEVIOPREMA_GetByID(Me.SO_ID)
            If oDT.Rows.Count > 0 Then
                ' Fields read with GetStringValue are strings. Fields read with GetValue are
                ' converted implicitly to the field's own type on assignment.
                Me.SO_ID = GetValue(oDT.Rows(0), "SO_ID")
                Me.SO_NAZIV = GetStringValue(oDT.Rows(0), "SO_NAZIV")
                Me.SO_SIFRA = GetStringValue(oDT.Rows(0), "SO_SIFRA")
                Me.SO_SERIJSKI_BROJ = GetStringValue(oDT.Rows(0), "SO_SERIJSKI_BROJ")
                Me.SO_COMPANY_ID_DOBAVLJAC = GetValue(oDT.Rows(0), "SO_COMPANY_ID_DOBAVLJAC")
                Me.SO_COMPANY_ID_PROIZVEO = GetValue(oDT.Rows(0), "SO_COMPANY_ID_PROIZVEO")
                Me.COMPANY_DOBAVLJAC = GetStringValue(oDT.Rows(0), "COMPANY_DOBAVLJAC")
                Me.COMPANY_PROIZVEO = GetStringValue(oDT.Rows(0), "COMPANY_PROIZVEO")
                Me.SO_TIP_ID = GetValue(oDT.Rows(0), "SO_TIP_ID")
                Me.SOT_NAZIV = GetStringValue(oDT.Rows(0), "SOT_NAZIV")
                Me.SO_LOKACIJA_ID = GetValue(oDT.Rows(0), "SO_LOKACIJA_ID")
                Me.SOL_NAZIV = GetStringValue(oDT.Rows(0), "SOL_NAZIV")
                Me.SO_DATUM_NABAVA = GetValue(oDT.Rows(0), "SO_DATUM_NABAVA")
                Me.SO_DATUM_RAZDUZENJA = GetValue(oDT.Rows(0), "SO_DATUM_RAZDUZENJA")
                Me.SO_DATUM_ZADUTENJA = GetValue(oDT.Rows(0), "SO_DATUM_ZADUTENJA")
                Me.SO_ACTIVE = GetValue(oDT.Rows(0), "SO_ACTIVE")
                Me.SO_OZNAKA = GetStringValue(oDT.Rows(0), "SO_OZNAKA")
                Me.SO_KARAKTERISTIKE = GetStringValue(oDT.Rows(0), "SO_KARAKTERISTIKE")
                Me.SO_NAPOMENA = GetStringValue(oDT.Rows(0), "SO_NAPOMENA")
                Me.SO_URA = GetStringValue(oDT.Rows(0), "SO_URA")
                Me.SO_INVENTARSKI_BR = GetValue(oDT.Rows(0), "SO_INVENTARSKI_BR")
                Me.SO_USER_ID_ASSIGNED = GetValue(oDT.Rows(0), "SO_USER_ID_ASSIGNED")
                Me.USER_ASSIGNED = GetStringValue(oDT.Rows(0), "USER_ASSIGNED")
                Me.SO_PRICE_NABAVA = GetValue(oDT.Rows(0), "SO_PRICE_NABAVA")
                Me.SO_PRICE_SAT_NABAVA = GetValue(oDT.Rows(0), "SO_PRICE_SAT_NABAVA")
                Me.SO_PRICE_SAT_VPC = GetValue(oDT.Rows(0), "SO_PRICE_SAT_VPC")
                Me.SO_DATUM_NEXT_NADZOR = GetValue(oDT.Rows(0), "SO_DATUM_NEXT_NADZOR")
                Me.SO_DATUM_NEXT_VALIDACIJA = GetValue(oDT.Rows(0), "SO_DATUM_NEXT_VALIDACIJA")
                Me.SO_SASTAVNI_DJELOVI = GetStringValue(oDT.Rows(0), "SO_SASTAVNI_DJELOVI")
                Me.SO_PLAN_ODRZAVANJA = GetStringValue(oDT.Rows(0), "SO_PLAN_ODRZAVANJA")
                Me.SO_GODINA_PROIZVODNJE = GetValue(oDT.Rows(0), "SO_GODINA_PROIZVODNJE")

            End If
        Catch ex As Exception
            ' The rethrow keeps the message and the caught exception's inner exception. Callers
            ' always see a plain Exception, without the original type or stack trace.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Loads straight away, so database errors are raised from the constructor itself.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        Me.SO_ID = iID
        Me.Refresh()
    End Sub

    Public Sub New()
    End Sub

    Public Sub Insert()
        m_oDB = New DAL_DB_SERVIS(G_ConString)
        Try
            ' The returned ID replaces SO_ID, which ties this object to the new row.
            Me.SO_ID = m_oDB.STROJEVIOPREMA_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        m_oDB = New DAL_DB_SERVIS(G_ConString)
        Try
            ' Passes the whole object, so every field, including ones never loaded or set, goes to
            ' the update.
            m_oDB.STROJEVIOPREMA_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        m_oDB = New DAL_DB_SERVIS(G_ConString)
        Try
            ' Only SO_ID is sent. The field values stay in memory after the delete.
            m_oDB.STROJEVIOPREMA_Delete(SO_ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
