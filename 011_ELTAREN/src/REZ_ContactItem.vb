' Holds one contact entry of a reservation as public fields and moves it between the reservation
' data layer and the UI. An instance is filled in one of four ways: by ID, which calls Refresh to
' load the record from the database; from a DataRow; from an Infragistics grid row; or left empty
' for the caller to fill. Insert, Update and Delete each create a new DAL_DB_REZERVACIJA with
' G_ConString and pass either the whole object or only its ID. ID must therefore be set before
' Refresh, Update or Delete.
Imports DRATATO.mod_Global
Public Class REZ_ContactItem
    Private m_oDB As DAL_DB_REZERVACIJA
    ''' <summary>
    ''' The last table returned by Refresh; only its first row is read.
    ''' </summary>
    Private m_dtArtical As DataTable
    Public ID As Integer
    Public BROJ As Integer
    Public CONTACT_ID As Guid
    Public CONTACT As String
    Public ISPRAVA_ID As Integer
    Public ISPRAVA As String
    Public ISPRAVA_BROJ As String
    Public USLUGA_NAZIV As String
    Public USER_CREATED_ID As Integer
    Public USER_CREATED As String
    Public DESCRIPTION As String
    Public DATE_START As Date
    Public DATE_STOP As Date
    Public REZERVACIJA As String
    Public REZERVATION_ID As Integer
    ''' <summary>
    ''' Filled only by Refresh, from RES_NAZIV. The row constructors leave it Nothing.
    ''' </summary>
    Public RESURS As String
    Public CONTACT_BIRTHDAY As Date
    Public CONTACT_BIRTH_PLACE As String
    Public CONTACT_CITIZENSHIP As String
    ''' <summary>
    ''' Loads the record at once. If no row matches iID, every field other than ID keeps its
    ''' default.
    ''' </summary>
    Public Sub New(iID As Integer)

        ID = iID
        Call Refresh()

    End Sub

    ''' <summary>
    ''' Copies columns from a row the caller has already loaded, and a Nothing row leaves every
    ''' field at its default. The document name is read from column ISPRAVA here, while the grid
    ''' constructor and Refresh read PI_NAZIV.
    ''' </summary>
    Public Sub New(oRow As DataRow, iREZ_ID As Integer)

        Try
            If oRow IsNot Nothing Then
                REZERVATION_ID = iREZ_ID
                ID = GetValue(oRow, "RC_ID")
                BROJ = GetValue(oRow, "RC_BROJ")
                ' The row's RC_REZERVATION_ID replaces the iREZ_ID assigned above.
                REZERVATION_ID = GetValue(oRow, "RC_REZERVATION_ID")
                CONTACT_ID = GetValue(oRow, "RC_CONTACT_ID")
                CONTACT = GetValue(oRow, "CONTACT_NAZIV")
                ISPRAVA_ID = GetValue(oRow, "RC_ISPRAVA_ID")
                ISPRAVA = GetValue(oRow, "ISPRAVA")
                ISPRAVA_BROJ = GetValue(oRow, "RC_ISPRAVA_BROJ")
                USLUGA_NAZIV = GetValue(oRow, "RC_USLUGA_NAZIV")
                DATE_START = GetValue(oRow, "RC_DATE_START")
                DATE_STOP = GetValue(oRow, "RC_DATE_STOP")
                USER_CREATED_ID = GetValue(oRow, "RC_USER_CREATED_ID")
                USER_CREATED = GetValue(oRow, "RC_USER_CREATED")
                DESCRIPTION = GetValue(oRow, "RC_DESCRIPTION")
                CONTACT_BIRTHDAY = GetValue(oRow, "BIRTHDATE")
                CONTACT_BIRTH_PLACE = GetStringValue(oRow, "BIRTH_PLACE")
                CONTACT_CITIZENSHIP = GetStringValue(oRow, "CITIZENSHIP")
            End If
        Catch ex As Exception
            ' Rethrows as a plain Exception carrying the original message and the original's
            ' InnerException, so callers get one exception type from every method here.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the grid row's cells. Birth date, birth place, citizenship and RESURS are not read and
    ''' stay at their defaults.
    ''' </summary>
    Public Sub New(oRow As Infragistics.Win.UltraWinGrid.UltraGridRow)

        Try
            ID = GetValue(oRow, "RC_ID")
            BROJ = GetValue(oRow, "RC_BROJ")
            REZERVATION_ID = GetValue(oRow, "RC_REZERVATION_ID")
            CONTACT_ID = GetValue(oRow, "RC_CONTACT_ID")
            CONTACT = GetValue(oRow, "CONTACT_NAZIV")
            ISPRAVA_ID = GetValue(oRow, "RC_ISPRAVA_ID")
            ISPRAVA = GetValue(oRow, "PI_NAZIV")
            ISPRAVA_BROJ = GetValue(oRow, "RC_ISPRAVA_BROJ")
            USLUGA_NAZIV = GetValue(oRow, "RC_USLUGA_NAZIV")
            DATE_START = GetValue(oRow, "RC_DATE_START")
            DATE_STOP = GetValue(oRow, "RC_DATE_STOP")
            USER_CREATED_ID = GetValue(oRow, "RC_USER_CREATED_ID")
            USER_CREATED = GetValue(oRow, "RC_USER_CREATED")
            DESCRIPTION = GetValue(oRow, "RC_DESCRIPTION")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    Public Sub New()


    End Sub

    ''' <summary>
    ''' Reloads the fields from the first row returned for the current ID. When no row is found, the
    ''' fields keep their current values instead of being cleared. USER_CREATED is read from column
    ''' USER_CREATED, not from RC_USER_CREATED as in the row constructors.
    ''' </summary>
    Public Sub Refresh()
        Dim oDB As DAL_DB_REZERVACIJA = New DAL_DB_REZERVACIJA(G_ConString)
        Try
            m_dtArtical = oDB.REZERVACIJE_CONTACTS_GetByID(ID)
            If m_dtArtical.Rows.Count > 0 Then
                ID = GetValue(m_dtArtical.Rows(0), "RC_ID")
                BROJ = GetValue(m_dtArtical.Rows(0), "RC_BROJ")
                REZERVATION_ID = GetValue(m_dtArtical.Rows(0), "RC_REZERVATION_ID")
                CONTACT_ID = GetValue(m_dtArtical.Rows(0), "RC_CONTACT_ID")
                CONTACT = GetStringValue(m_dtArtical.Rows(0), "CONTACT_NAZIV")
                ISPRAVA_ID = GetValue(m_dtArtical.Rows(0), "RC_ISPRAVA_ID")
                ISPRAVA = GetValue(m_dtArtical.Rows(0), "PI_NAZIV")
                ISPRAVA_BROJ = GetStringValue(m_dtArtical.Rows(0), "RC_ISPRAVA_BROJ")
                USLUGA_NAZIV = GetStringValue(m_dtArtical.Rows(0), "RC_USLUGA_NAZIV")
                DATE_START = GetValue(m_dtArtical.Rows(0), "RC_DATE_START")
                DATE_STOP = GetValue(m_dtArtical.Rows(0), "RC_DATE_STOP")
                USER_CREATED_ID = GetValue(m_dtArtical.Rows(0), "RC_USER_CREATED_ID")
                USER_CREATED = GetValue(m_dtArtical.Rows(0), "USER_CREATED")
                DESCRIPTION = GetStringValue(m_dtArtical.Rows(0), "RC_DESCRIPTION")
                RESURS = GetStringValue(m_dtArtical.Rows(0), "RES_NAZIV")
                CONTACT_BIRTHDAY = GetValue(m_dtArtical.Rows(0), "BIRTHDATE")
                CONTACT_BIRTH_PLACE = GetStringValue(m_dtArtical.Rows(0), "BIRTH_PLACE")
                CONTACT_CITIZENSHIP = GetStringValue(m_dtArtical.Rows(0), "CITIZENSHIP")
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Insert()
        Dim oDB As DAL_DB_REZERVACIJA = New DAL_DB_REZERVACIJA(G_ConString)
        Try
            ' The data layer returns the new key, which replaces ID, so a later Update, Delete or
            ' Refresh targets the inserted record.
            ID = oDB.REZERVACIJE_CONTACTS_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim oDB As DAL_DB_REZERVACIJA = New DAL_DB_REZERVACIJA(G_ConString)
        Try
            oDB.REZERVACIJE_CONTACTS_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim oDB As DAL_DB_REZERVACIJA = New DAL_DB_REZERVACIJA(G_ConString)
        Try
            ' Only ID is sent, and the fields of this object are not changed after the delete.
            oDB.REZERVACIJE_CONTACTS_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
