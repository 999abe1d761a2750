' Loads, inserts, updates and deletes one advance row through the travel-order data layer, opening
' a new data-layer instance for each call and disposing it in Finally. The ID field is the key for
' every load, update and delete.
Imports DRATATO

''' <summary>An advance paid on a travel order (PN_PUTNINALOGAKONTACIJE): amount, currency and rate.</summary>
Public Class PN_Akontacija

    Public ID As Integer
    Public PN_ID As Integer
    Public VALUTA_ID As Integer
    Public VALUTA As String = ""
    Public IZNOS As Double
    Public TECAJ As Double

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Constructing with an id reads the database at once. If no row matches, the other fields keep
    ''' their defaults, empty string or zero.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub

    Public Sub Refresh()
        Dim io_DB As New DAL_DB_PUTNI_NALOZI(G_ConString)
        Try
            Dim ds As DataSet = io_DB.PN_PUTNINALOGAKONTACIJE_GetByID(ID)
            ' An empty result leaves every field as it was instead of throwing.
            If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                Dim oRow As DataRow = ds.Tables(0).Rows(0)
                ID = CInt(GetValue(oRow, "PNA_ID"))
                PN_ID = CInt(GetValue(oRow, "PNA_PN_ID"))
                VALUTA_ID = CInt(GetValue(oRow, "PNA_VALUTA_ID"))
                VALUTA = GetStringValue(oRow, "VAL_NAZIV")
                IZNOS = CDbl(GetValue(oRow, "PNA_IZNOS"))
                TECAJ = CDbl(GetValue(oRow, "PNA_TECAJ"))
            End If
        Catch ex As Exception
            ' Only Refresh rewraps errors. Insert, Update and Delete let the data-layer exception
            ' propagate unchanged.
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            io_DB.Dispose()
        End Try
    End Sub

    ''' <summary>ID is replaced by the id the insert returns.</summary>
    Public Sub Insert()
        Dim io_DB As New DAL_DB_PUTNI_NALOZI(G_ConString)
        Try
            ID = io_DB.PN_PUTNINALOGAKONTACIJE_Insert(Me)
        Finally
            io_DB.Dispose()
        End Try
    End Sub

    Public Sub Update()
        Dim io_DB As New DAL_DB_PUTNI_NALOZI(G_ConString)
        Try
            io_DB.PN_PUTNINALOGAKONTACIJE_Update(Me)
        Finally
            io_DB.Dispose()
        End Try
    End Sub

    Public Sub Delete()
        Dim io_DB As New DAL_DB_PUTNI_NALOZI(G_ConString)
        Try
            io_DB.PN_PUTNINALOGAKONTACIJE_Delete(ID)
        Finally
            io_DB.Dispose()
        End Try
    End Sub

End Class
