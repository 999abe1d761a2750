' Loads, inserts and updates a stock count header and builds its line objects from grid rows.
' Refresh fills the public fields from the first row of table 0 of RM_IVENTURA_GetByID and keeps
' table 1 as dtStavke. Insert and Update hand the whole object to the data layer.
' RM_InventuraStavka reads one DataRow, including a deleted one, into fields that its own Insert,
' Update or Delete send to the data layer. Each call opens its own DAL_DB_IVENTURA and disposes it
' in Finally.
Imports DRATATO

''' <summary>
''' A stock count (inventura) of one warehouse. New(iID) loads the header (dtZaglavlje, table 0 of
''' RM_IVENTURA_GetByID) and the lines (dtStavke, table 1). Insert and Update save the header, then
''' the changed rows of dtImputStavke (the form's grid table) through RM_InventuraStavka.
''' </summary>
Public Class RM_Inventura

    Public DOC_ZAGLAVLJE_ID As Integer
    Public DOC_ZAGLAVLJE_LABEL As String = ""
    Public NAME As String = ""
    Public SKLADISTE_ID As Integer
    Public SKLADISTE_NAME As String = ""
    Public USR_ID_ODGOVORAN As Integer
    Public USR_ID_CREATED As Integer
    Public USER_CREATED As String = ""
    Public DESCRIPTION As String = ""
    Public DATE_CREATED As Date
    Public DATE_DOCUMENT As Date
    Public IS_PARTIAL As Boolean
    Public INV_MANJAK_ID As Integer
    Public INV_MANJAK As String = ""
    Public INV_VISAK_ID As Integer
    Public INV_VISAK As String = ""

    Public dtZaglavlje As DataTable
    Public dtStavke As DataTable
    Public dtImputStavke As DataTable

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The id must be set before Refresh, because Refresh queries by DOC_ZAGLAVLJE_ID.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        DOC_ZAGLAVLJE_ID = iID
        Refresh()
    End Sub

    Public Sub Refresh()
        Dim oDB As New DAL_DB_IVENTURA(G_ConString)
        Try
            Dim ds As DataSet = oDB.RM_IVENTURA_GetByID(DOC_ZAGLAVLJE_ID)
            dtZaglavlje = ds.Tables(0)
            ' When the result has only one table, dtStavke keeps its previous value, which is
            ' Nothing on a first load.
            If ds.Tables.Count > 1 Then dtStavke = ds.Tables(1)
            ' With no header row, nothing throws and every field keeps its previous or default
            ' value.
            If dtZaglavlje.Rows.Count > 0 Then
                Dim oRow As DataRow = dtZaglavlje.Rows(0)
                DOC_ZAGLAVLJE_ID = CInt(GetValue(oRow, "SI_ID"))
                DOC_ZAGLAVLJE_LABEL = GetStringValue(oRow, "SI_LABEL")
                NAME = GetStringValue(oRow, "SI_NAME")
                SKLADISTE_ID = CInt(GetValue(oRow, "SI_SKL_ID"))
                SKLADISTE_NAME = GetStringValue(oRow, "SKL_NAME")
                USR_ID_ODGOVORAN = CInt(GetValue(oRow, "SI_URS_ID_ODGOVORAN"))
                USR_ID_CREATED = CInt(GetValue(oRow, "SI_USR_ID_CREATED"))
                USER_CREATED = GetStringValue(oRow, "USER_CREATED")
                DESCRIPTION = GetStringValue(oRow, "SI_DESCRIPTION")
                DATE_CREATED = CDate(GetValue(oRow, "SI_DATE_CREATED"))
                DATE_DOCUMENT = CDate(GetValue(oRow, "SI_DATE_DOCUMENT"))
                IS_PARTIAL = CBool(GetValue(oRow, "SI_IS_PARTIAL"))
                INV_MANJAK_ID = CInt(GetValue(oRow, "INV_MANJAK_ID"))
                INV_MANJAK = GetStringValue(oRow, "INV_MANJAK")
                INV_VISAK_ID = CInt(GetValue(oRow, "INV_VISAK_ID"))
                INV_VISAK = GetStringValue(oRow, "INV_VISAK")
            End If
        Catch ex As Exception
            ' The caller gets a new exception with the same message and the original's inner
            ' exception, and ex itself is not attached.
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            ' The data object is disposed whether the query succeeds or throws.
            oDB.Dispose()
        End Try
    End Sub

    ''' <summary>DOC_ZAGLAVLJE_ID is replaced by the id the insert returns.</summary>
    Public Sub Insert()
        Dim oDB As New DAL_DB_IVENTURA(G_ConString)
        Try
            DOC_ZAGLAVLJE_ID = oDB.RM_IVENTURA_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            oDB.Dispose()
        End Try
    End Sub

    Public Sub Update()
        Dim oDB As New DAL_DB_IVENTURA(G_ConString)
        Try
            oDB.RM_IVENTURA_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            oDB.Dispose()
        End Try
    End Sub

End Class

''' <summary>
''' One counted line, read from a row of the count form's grid table (columns ID, ARTIKAL_ID, OPIS,
''' QUANTITY_KNJIGOVOTSTVO, QUANTITY_STVARNO, PRICE_VPC, PRICE_MPC, TAX_ID, ART_PN, DELETED).
''' </summary>
Public Class RM_InventuraStavka

    Public ID As Integer
    Public DOC_ZAGLAVLJE_ID As Integer
    Public ARTIKAL_ID As Integer
    Public STAVKA_OPIS As String = ""
    Public COUNT_KNJIGOVOTSTVO As Double
    Public COUNT_STVARNO As Double
    Public PRICE_VPC As Double
    Public PRICE_MPC As Double
    Public TAX_ID As Integer
    Public ART_PN As Double
    Public DELETED As Boolean

    ''' <summary>The header id comes from the argument, not from the row.</summary>
    Public Sub New(ByVal oRow As DataRow, ByVal iZaglavlje_ID As Integer)
        DOC_ZAGLAVLJE_ID = iZaglavlje_ID
        ' With a Nothing row, only the header id is set, and the other fields keep 0, "" or False.
        If oRow Is Nothing Then Exit Sub
        ' A deleted row's values are read from its original version.
        Dim v As DataRowVersion = If(oRow.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Default)
        ID = CInt(RowValue(oRow, "ID", v))
        ARTIKAL_ID = CInt(RowValue(oRow, "ARTIKAL_ID", v))
        STAVKA_OPIS = CStr(RowValue(oRow, "OPIS", v))
        COUNT_KNJIGOVOTSTVO = CDbl(RowValue(oRow, "QUANTITY_KNJIGOVOTSTVO", v))
        COUNT_STVARNO = CDbl(RowValue(oRow, "QUANTITY_STVARNO", v))
        PRICE_VPC = CDbl(RowValue(oRow, "PRICE_VPC", v))
        PRICE_MPC = CDbl(RowValue(oRow, "PRICE_MPC", v))
        TAX_ID = CInt(RowValue(oRow, "TAX_ID", v))
        ART_PN = CDbl(RowValue(oRow, "ART_PN", v))
        ' A row in Deleted state counts as deleted even when its DELETED column is False or
        ' missing. A modified row whose DELETED is DBNull gets Nothing from RowValue, so CBool
        ' gives False.
        DELETED = oRow.RowState = DataRowState.Deleted OrElse CBool(RowValue(oRow, "DELETED", v))
    End Sub

    Private Shared Function RowValue(ByVal oRow As DataRow, ByVal sCol As String, ByVal v As DataRowVersion) As Object
        ' A missing column yields Nothing, so CInt and CDbl give 0, while CStr gives Nothing,
        ' leaving STAVKA_OPIS Nothing rather than "".
        If Not oRow.Table.Columns.Contains(sCol) Then Return Nothing
        Dim o As Object = oRow(sCol, v)
        ' DBNull becomes Nothing so the conversions in New give zero or False instead of throwing.
        If o Is DBNull.Value Then Return Nothing
        Return o
    End Function

    Public Sub Insert()
        Dim oDB As New DAL_DB_IVENTURA(G_ConString)
        Try
            ' ID is replaced by the value the insert returns. Exceptions here and in Update and
            ' Delete reach the caller unwrapped.
            ID = oDB.RM_IVENTURA_STAVKE_Insert(Me)
        Finally
            oDB.Dispose()
        End Try
    End Sub

    Public Sub Update()
        Dim oDB As New DAL_DB_IVENTURA(G_ConString)
        Try
            oDB.RM_IVENTURA_STAVKE_Update(Me)
        Finally
            oDB.Dispose()
        End Try
    End Sub

    Public Sub Delete()
        Dim oDB As New DAL_DB_IVENTURA(G_ConString)
        Try
            ' Only ID is passed. For a row read in Deleted state, ID came from the row's original
            ' version.
            oDB.RM_IVENTURA_STAVKE_Delete(ID)
        Finally
            oDB.Dispose()
        End Try
    End Sub

End Class
