' Holds one calendar event and fills it either from the database by ID, from a DataRow, or from an
' Infragistics grid row. Every constructor except the empty one passes its row to SetRow. SetRow
' copies named columns into the public fields through GetValue, so the same column names must be
' present in the query result and in the grid band. A failed database load is written to the error
' file, then rethrown with the same message.
Imports System.Data.SqlClient
Public Class CRM_KalendarEvent
    Public ID As Int32
    Public KOR_ID As Int32
    Public COMPANY_ID As Int32
    Public COMPANY As String
    Public CONTACT As String
    Public CONTACT_ID As Guid

    Public DATUM_START As Date
    Public DATUM_STOP As Date
    Public NASLOV As String
    Public LOKACIJA As String
    Public OPIS As String
    Public IS_ALL_DAY_EVENT As Boolean
    Public IS_REMINDER As Boolean
    Public DATUM_PODSJETNIK As Date
    Public DATUM_IZMJENJEN As Date
    Public DATUM_KREIRAN As Date
    Public KOR_ID_KREIRAO As Int32
    Public KORISNIK_KREIRAO As String
    Public KOR_ID_DODJELJEN As Int32
    Public KORISNIK_DODJELJEN As String
    Public KALENDAR_TIP As String

    Public KORESPODENCIJA As String
    Public KORESPODENCIJA_ID As Guid

    Public KALENDAR_TIP_ID As Int32
    Public AKCIJA As String
    Public KorisnikPromjenio As String

    ''' <summary>
    ''' Loads the event through DAL_DB_KALENDAR using G_ConString. Only the first returned row is
    ''' used. If no row comes back, nothing is set and the fields keep their type defaults: 0,
    ''' Nothing, Guid.Empty and #1/1/0001#.
    ''' </summary>
    Public Sub New(ByVal iID As Int32)
        Dim dal As DAL_DB_KALENDAR = New DAL_DB_KALENDAR(G_ConString)
        Try
            Dim vT As DataTable
            vT = dal.KALENDAR_GetByID(iID)
            If vT.Rows.Count > 0 Then
                SetRow(vT.Rows(0))
            Else

            End If
        Catch ex As Exception
            ErrorFileWrite(ex.ToString)
            ' The new exception carries the message and the original's InnerException, but not the
            ' original exception or its stack trace. The full text survives only in the error file
            ' written above.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Leaves every field at its default so the caller can fill them one by one.
    ''' </summary>
    Sub New()

    End Sub

    Sub New(ByVal oRow As DataRow)
        SetRow(oRow)
    End Sub

    Sub New(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow)
        SetRow(oRow)
    End Sub

    ''' <summary>
    ''' Takes Object so that both DataRow and UltraGridRow go through the same GetValue calls. The
    ''' names mix KAL_ table columns with joined ones such as CompanyName, Kontakt,
    ''' KORISNIK_KREIRAO, NOT_SUBJECT and KT_NAME, and the caller's source must provide all of them.
    ''' </summary>
    Public Sub SetRow(ByVal oRow As Object)
        Try
            Me.ID = GetValue(oRow, "KAL_ID")
            Me.KOR_ID = GetValue(oRow, "KAL_KOR_ID")
            Me.COMPANY_ID = GetValue(oRow, "KAL_COMPANY_ID")
            Me.COMPANY = GetValue(oRow, "CompanyName")
            Me.LOKACIJA = GetValue(oRow, "KAL_LOKACIJA")
            Me.NASLOV = GetValue(oRow, "KAL_NASLOV")
            Me.OPIS = GetValue(oRow, "KAL_OPIS")
            Me.DATUM_START = GetValue(oRow, "KAL_DATUM_START")
            Me.DATUM_STOP = GetValue(oRow, "KAL_DATUM_STOP")
            Me.IS_ALL_DAY_EVENT = GetValue(oRow, "KAL_IS_ALL_DAY_EVENT")
            Me.IS_REMINDER = GetValue(oRow, "KAL_IS_REMINDER")
            Me.DATUM_PODSJETNIK = GetValue(oRow, "KAL_DATUM_PODSJETNIK")
            Me.DATUM_IZMJENJEN = GetValue(oRow, "KAL_DATUM_IZMJENJEN")
            Me.DATUM_KREIRAN = GetValue(oRow, "KAL_DATUM_KREIRAN")
            Me.KOR_ID_KREIRAO = GetValue(oRow, "KAL_KOR_ID_KREIRAO")
            Me.KORISNIK_KREIRAO = GetValue(oRow, "KORISNIK_KREIRAO")
            Me.CONTACT = GetValue(oRow, "Kontakt")
            Me.CONTACT_ID = GetValue(oRow, "KAL_CONTACT_ID")
            Me.KOR_ID_DODJELJEN = GetValue(oRow, "KAL_KOR_ID_DODJELJEN")
            Me.KORISNIK_DODJELJEN = GetValue(oRow, "KORISNIK_DODJELJEN")
            ' This is the only column converted explicitly, to Guid. A value that CType cannot
            ' turn into a Guid throws here, and the Catch below passes the exception on.
            Me.KORESPODENCIJA_ID = CType(GetValue(oRow, "KAL_NOTE_ID"), Guid)
            Me.KORESPODENCIJA = GetValue(oRow, "NOT_SUBJECT")

            Me.KALENDAR_TIP = GetValue(oRow, "KT_NAME")
            Me.KALENDAR_TIP_ID = GetValue(oRow, "KAL_KT_ID")
            Me.AKCIJA = GetValue(oRow, "KAL_ACTIVITY")
            Me.KorisnikPromjenio = GetValue(oRow, "KorisnikPromjenio")

        Catch ex As Exception
            ' Unlike the ID constructor, this path does not write to the error file. It only
            ' rethrows with the message and inner exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
