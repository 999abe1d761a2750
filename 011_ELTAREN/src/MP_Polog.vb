' Holds one MP_POLOZI record as public fields and loads or saves it through a new
' DAL_DB_Maloprodaja built from G_ConString on every call. Refresh copies the first row returned
' for ID into the fields; Insert, Update and Delete pass the object or its ID straight to the
' matching DAL method.
Imports DRATATO
Public Class MP_Polog

    Public ID As Integer
    Public DATUM As Date
    Public IZNOS As Double
    Public NAPLATNI_UREDJAJ_ID As Integer
    Public NAPLATNI_UREDJAJ As String
    Public POSLOVNI_PROSTOR_ID As Integer
    Public POSLOVNI_PROSTOR As String
    Public IS_UPLATA As Boolean
    Public OPIS As String

    ''' <summary>
    ''' Reads by Me.ID; when no row comes back all fields keep their current values, so a missing
    ''' record raises no error.
    ''' </summary>
    Public Sub Refresh()
        Dim GSDB As DAL_DB_Maloprodaja = New DAL_DB_Maloprodaja(G_ConString)
        Try

            Dim datTable As DataTable = GSDB.MP_POLOZI_GetByID(Me.ID)

            If datTable.Rows.Count > 0 Then
                Me.ID = GetValue(datTable.Rows(0), "PLZ_ID")
                Me.IZNOS = GetValue(datTable.Rows(0), "PLZ_IZNOS")
                Me.NAPLATNI_UREDJAJ = GetValue(datTable.Rows(0), "NU_NAME")
                Me.NAPLATNI_UREDJAJ_ID = GetValue(datTable.Rows(0), "PLZ_NU_ID")
                Me.POSLOVNI_PROSTOR = GetValue(datTable.Rows(0), "PP_OZNAKA")
                Me.POSLOVNI_PROSTOR_ID = GetValue(datTable.Rows(0), "PLZ_PP_ID")
                Me.DATUM = GetValue(datTable.Rows(0), "PLZ_DATUM")
                ' OPIS alone is read with GetStringValue; the rest use GetValue and rely on
                ' implicit conversion to each field's type.
                Me.OPIS = GetStringValue(datTable.Rows(0), "PLZ_OPIS")
                Me.IS_UPLATA = GetValue(datTable.Rows(0), "PLZ_IS_UPLATA")
            Else

            End If
        Catch ex As Exception
            ' The message box appears before the rethrow, so the user sees the error even if the
            ' caller also handles it.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Loads from the database at construction; use the parameterless constructor to build a new
    ''' record without a read.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        Me.ID = iID
        Me.Refresh()
    End Sub

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Returns whatever the DAL insert returns; Me.ID is not updated here.
    ''' </summary>
    Public Function Insert() As Integer
        Dim GSDB As DAL_DB_Maloprodaja = New DAL_DB_Maloprodaja(G_ConString)
        Try
            Return GSDB.MP_POLOZI_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    Public Sub Update()
        Dim GSDB As DAL_DB_Maloprodaja = New DAL_DB_Maloprodaja(G_ConString)
        Try
            GSDB.MP_POLOZI_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    Public Sub Delete()
        Dim GSDB As DAL_DB_Maloprodaja = New DAL_DB_Maloprodaja(G_ConString)
        Try
            GSDB.MP_POLOZI_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
