' Represents one task record that is read through DAL_DB_ZADACI and copied field by field into
' public members. The ID constructor loads the first row returned for that ID. That row includes
' the name columns for the users in KOR_KRE_ID, KOR_DOD_ID and KOR_MOD_ID, the note subject, the
' company and the contact. The parameterless constructor starts a new task preset with the
' logged-in user as KOR_KRE_ID. Nothing here writes back to the database.
Imports System.Data.SqlClient

Public Class cls_Zadatak
    ''' <summary>
    ''' Keeps the raw table from the last load; only the ID constructor sets it, so it stays Nothing
    ''' for a new task.
    ''' </summary>
    Private m_dtZadatak As DataTable

    Private m_ID As Integer
    Public Property NASLOV As String
    Public Property STATUS_ID As Integer
    Public Property NOTE_ID As Guid
    Public Property KOR_KRE_ID As Integer
    Public Property KOR_DOD_ID As Integer
    Public Property KOR_MOD_ID As Integer
    Public Property OPIS_ODGOVOR As String
    Public Property OPIS_ZAHTJEVA As String
    Public Property NOTE_NAZIV As String
    Public Property KOR_MOD_NAZIV As String
    Public Property KOR_DOD_NAZIV As String
    Public Property KOR_KRE_NAZIV As String
    Public Property ID As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal value As Integer)
            m_ID = value
        End Set
    End Property
    Public Property ODOBRENO As Boolean
    Public Property DAT_KRE As Date
    Public Property DAT_MOD As Date
    Public Property DAT_ZAHTJ_ZAVRSETKA As Date
    Public Property DAT_ODOBRENJA As Date
    Public Property DAT_REMIND_KOR_KRE As Date
    Public Property DAT_REMIND_KOR_DOD As Date
    Public COMPANY_ID As Integer
    Public COMPANY_NAME As String
    Public CONTACT_ID As Guid
    Public CONTACT_NAME As String

    Public Sub New(ByVal iID As Integer)

        Dim objDB As New DAL_DB_ZADACI(G_ConString)
        Try
            m_dtZadatak = objDB.ZADACI_GetByID(iID)
            ' With no row for iID, every member keeps its default (ID 0, empty Guid,
            ' Date.MinValue, Nothing strings), so callers can check ID to tell whether the load
            ' found anything.
            If m_dtZadatak.Rows.Count > 0 Then
                Me.ID = GetValue(m_dtZadatak.Rows(0), "ZAD_ID")
                Me.KOR_KRE_ID = GetValue(m_dtZadatak.Rows(0), "ZAD_KOR_KRE_ID")
                Me.KOR_DOD_ID = GetValue(m_dtZadatak.Rows(0), "ZAD_KOR_DOD_ID")
                Me.KOR_MOD_ID = GetValue(m_dtZadatak.Rows(0), "ZAD_KOR_MOD_ID")
                Me.STATUS_ID = GetValue(m_dtZadatak.Rows(0), "ZAD_STATUS_ID")
                Me.ODOBRENO = GetValue(m_dtZadatak.Rows(0), "ZAD_ODOBRENO")
                Me.DAT_KRE = GetValue(m_dtZadatak.Rows(0), "ZAD_DAT_KRE")
                Me.DAT_MOD = GetValue(m_dtZadatak.Rows(0), "ZAD_DAT_MOD")
                Me.DAT_ZAHTJ_ZAVRSETKA = GetValue(m_dtZadatak.Rows(0), "ZAD_DAT_ZAHTJ_ZAVRSETKA")
                Me.DAT_ODOBRENJA = GetValue(m_dtZadatak.Rows(0), "ZAD_DAT_ODOBRENJA")
                Me.DAT_REMIND_KOR_KRE = GetValue(m_dtZadatak.Rows(0), "ZAD_DAT_REMIND_KOR_KRE")
                Me.DAT_REMIND_KOR_DOD = GetValue(m_dtZadatak.Rows(0), "ZAD_DAT_REMIND_KOR_DOD")
                Me.OPIS_ZAHTJEVA = GetValue(m_dtZadatak.Rows(0), "ZAD_OPIS_ZAHTJEVA")
                Me.OPIS_ODGOVOR = GetValue(m_dtZadatak.Rows(0), "ZAD_OPIS_ODGOVOR")
                Me.NASLOV = GetValue(m_dtZadatak.Rows(0), "ZAD_NASLOV")
                Me.KOR_KRE_NAZIV = GetValue(m_dtZadatak.Rows(0), "KOR_KRE_NAZIV")
                Me.KOR_DOD_NAZIV = GetValue(m_dtZadatak.Rows(0), "KOR_DOD_NAZIV")
                Me.KOR_MOD_NAZIV = GetValue(m_dtZadatak.Rows(0), "KOR_MOD_NAZIV")
                Me.NOTE_ID = GetValue(m_dtZadatak.Rows(0), "ZAD_NOTE_ID")
                Me.NOTE_NAZIV = GetValue(m_dtZadatak.Rows(0), "NOT_SUBJECT")

                Me.COMPANY_ID = GetValue(m_dtZadatak.Rows(0), "ZAD_COMPANY_ID")
                Me.CONTACT_ID = GetValue(m_dtZadatak.Rows(0), "ZAD_CONTACT_ID")
                Me.COMPANY_NAME = GetValue(m_dtZadatak.Rows(0), "CompanyName")
                Me.CONTACT_NAME = GetValue(m_dtZadatak.Rows(0), "CONTACT_NAME")

            Else

            End If
        Catch ex As Exception
            ' The user sees the message here even if the caller handles the rethrown exception,
            ' which carries only the message and the inner exception, not the original type or
            ' stack trace.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub New()
        ' Only the creator is preset; all other fields stay at their defaults until a caller
        ' assigns them.
        KOR_KRE_ID = G_Korisnik_Logged.ID
    End Sub


End Class
