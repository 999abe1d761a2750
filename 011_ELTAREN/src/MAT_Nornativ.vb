' Holds one normative record and its related tables, loaded from a data row, a grid row or the
' database by ID through DAL_DB_NORMATIV. SetRow copies named columns into the public fields.
' Refresh fetches a DataSet by ID: its first table fills the fields through SetRow, and its second
' and third tables, when present, become DT_ARTIKLI and DT_OPERACIJE. Insert and Update write
' through the data layer and then call Refresh, so the fields show the stored row. Each operation
' creates its own data-layer object from the global connection string.
Imports DRATATO

Public Class MAT_Nornativ

    Public ID As Integer
    Public NASLOV As String
    Public OPIS As String
    Public DATUM_KREIRAN As Date
    Public KOR_ID_KREIRAO As Integer
    Public KORISNIK_KREIRAO As String
    Public ARTIKAL_ID As Integer
    Public ARTIKAL_NAZIV As String
    Public ARTIKAL_VPC As Double

    Public INDEX_WORK As Double
    Public INDEX_POWER As Double
    Public INDEX_REST As Double
    Public NORM_TYPE As Integer

    ''' <summary>
    ''' Set only by Refresh, from the second returned table; otherwise it keeps its earlier value or
    ''' stays Nothing.
    ''' </summary>
    Public DT_ARTIKLI As DataTable
    Public DT_OPERACIJE As DataTable
    Public DT_IMPUTS As DataTable


    ''' <summary>
    ''' Loads the record at once, so construction throws if the data layer returns no tables for
    ''' this ID.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        Me.ID = iID
        Refresh()
    End Sub

    ''' <summary>
    ''' Leaves every field at its default (ID 0), for filling in before Insert.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal oRow As DataRow)
        SetRow(oRow)
    End Sub

    Public Sub New(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow)
        SetRow(oRow)
    End Sub

    ''' <summary>
    ''' Takes Object so DataRow and UltraGridRow share one mapping; column names differ from field
    ''' names, e.g. NORM_NAME fills NASLOV, and only that column is read with GetStringValue.
    ''' </summary>
    Public Sub SetRow(ByVal oRow As Object)
        Try
            ID = mod_Global.GetValue(oRow, "NORM_ID")
            NASLOV = mod_Global.GetStringValue(oRow, "NORM_NAME")
            OPIS = mod_Global.GetValue(oRow, "NORM_DESCRIPTION")
            DATUM_KREIRAN = mod_Global.GetValue(oRow, "NORM_DATE_CREATED")
            KOR_ID_KREIRAO = mod_Global.GetValue(oRow, "NORM_USER_ID_CREATED")
            KORISNIK_KREIRAO = mod_Global.GetValue(oRow, "USER_CREATED")
            ARTIKAL_ID = mod_Global.GetValue(oRow, "NORM_ARTIKAL_ID")
            ARTIKAL_NAZIV = mod_Global.GetValue(oRow, "ART_NAZIV")
            ARTIKAL_VPC = mod_Global.GetValue(oRow, "ART_PRICE")
            NORM_TYPE = mod_Global.GetValue(oRow, "NORM_TYPE")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Insert()
        Dim oDB As DAL_DB_NORMATIV
        oDB = New DAL_DB_NORMATIV(mod_Global.G_ConString)
        Try
            ' ID must be assigned before Refresh, because Refresh looks the record up by Me.ID.
            ID = oDB.NORMATIVS_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim oDB As DAL_DB_NORMATIV
        oDB = New DAL_DB_NORMATIV(mod_Global.G_ConString)
        Try
            oDB.NORMATIVS_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim oDB As DAL_DB_NORMATIV
        oDB = New DAL_DB_NORMATIV(mod_Global.G_ConString)
        Try
            oDB.NORMATIVS_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Refresh()
        Dim oDB As DAL_DB_NORMATIV
        oDB = New DAL_DB_NORMATIV(mod_Global.G_ConString)
        Try
            Dim ds As DataSet = oDB.NORMATIVS_GetByID(Me.ID)
            ' No tables means the record is reported missing, but an empty first table raises
            ' nothing and leaves the fields unchanged.
            If ds.Tables.Count > 0 Then
                If ds.Tables(0).Rows.Count > 0 Then
                    SetRow(ds.Tables(0).Rows(0))
                End If

                If ds.Tables.Count > 1 Then
                    DT_ARTIKLI = ds.Tables(1)
                End If

                If ds.Tables.Count > 2 Then
                    DT_OPERACIJE = ds.Tables(2)
                End If
            Else
                Throw New Exception("Ne postoji!!")
            End If
        Catch ex As Exception
            ' Logs the full exception text before rethrowing, so Insert and Update failures inside
            ' Refresh are logged once and wrapped again by their callers.
            mod_Log.ErrorFileWrite(ex.ToString)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
End Class
