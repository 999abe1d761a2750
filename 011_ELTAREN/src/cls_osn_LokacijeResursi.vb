''' <summary>
''' Groups resource rows under their parent area rows in memory, with the areas identified by RL_ID
''' and named by RL_NAZIV. The constructor creates one empty table per area and tags it with the
''' area ID in Namespace. It then routes each resource row to every table whose Namespace equals
''' that row's RES_RL_ID. The input tables stay as fields, and the count method reads the raw
''' resource table. Errors in the constructor and in row copying open a message box, while routing,
''' table building and counting catch errors without any message.
''' </summary>
Public Class cls_osn_LokacijeResursi
    ''' <summary>
    ''' Set to the caller's table in the constructor, so counting reflects any rows the caller adds
    ''' afterwards.
    ''' </summary>
    Public Stolovi_Dtable As DataTable = New DataTable
    Public Terase_Dtable As DataTable = New DataTable
    Public TeraseStolovi_Dset As DataSet = New DataSet

    Public Sub New(ByVal inTerase_DTable As DataTable, ByVal inStolovi_DTable As DataTable)
        ' Any exception is shown, and the dataset keeps the areas and tables added before it.
        Try
            'insert local datatable
            Terase_Dtable = inTerase_DTable
            Stolovi_Dtable = inStolovi_DTable

            Dim local_parent_ID As Integer
            Dim local_parent_NAME As String
            Dim local_DTable As DataTable
            Dim inDex As Integer

            'create filled table
            For inDex = 0 To inTerase_DTable.Rows.Count - 1
                'insert local terasa ID in string
                local_parent_ID = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(inTerase_DTable.Rows(inDex)("RL_ID")))
                local_parent_NAME = mod_convert_data_DB_To_APP_Get_TEXT(inTerase_DTable.Rows(inDex)("RL_NAZIV"))

                'insert datable to dataset
                local_DTable = GetTerasa_Empty_DTable(local_parent_NAME, local_parent_ID)
                ' Areas are all added first because the routing step only compares against tables
                ' already present in the dataset.
                TeraseStolovi_Dset.Tables.Add(local_DTable)
            Next

            'insert tables inside datset 
            Dim i As Integer
            For i = 0 To inStolovi_DTable.Rows.Count - 1
                InsertStol_Into_Terasa_DSet(inStolovi_DTable.Rows(i))
            Next


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub InsertStol_Into_Terasa_DSet(ByVal inRow As DataRow)
        Try
            ' If reading or converting RES_RL_ID fails, the empty catch below skips this row with
            ' no message and the constructor moves on to the next row.
            Dim local_table_ID As Integer = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(inRow("RES_RL_ID")))

            Dim intDex As Integer

            ' Example: an area row with RL_ID 3 produced a table with Namespace "3", so a resource
            ' row with RES_RL_ID 3 is copied there; matching continues past the first hit.
            For intDex = 0 To TeraseStolovi_Dset.Tables.Count - 1
                If (TeraseStolovi_Dset.Tables(intDex).Namespace <> "") Then
                    If (local_table_ID = mod_convert_data_DB_To_APP_Get_INTEGER(TeraseStolovi_Dset.Tables(intDex).Namespace)) Then
                        InsertStol_Into_Terasa_DTable(TeraseStolovi_Dset.Tables(intDex), inRow)
                    End If
                End If
            Next


        Catch ex As Exception

        End Try
    End Sub

    Private Sub InsertStol_Into_Terasa_DTable(ByRef TerasaDTable As DataTable, ByRef StolRow As DataRow)
        Try
            ' The array is matched to columns by position and must follow the order built in
            ' GetTerasa_Empty_DTable; a value that cannot go into an Int32 column throws and only
            ' this row is skipped.
            TerasaDTable.Rows.Add(New Object() {StolRow("RES_ID"),
                                                StolRow("RES_NAZIV"),
                                                StolRow("RES_OPIS"),
                                                StolRow("RES_POS_X"),
                                                StolRow("RES_POS_Y"),
                                                StolRow("RES_TIP_ID"),
                                                StolRow("RES_RL_ID")})
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function GetTerasa_Empty_DTable(ByVal inTableName As String, ByVal inTableID As Integer) As DataTable
        Dim Return_Value As DataTable = New DataTable
        Try
            Return_Value.TableName = inTableName
            ' The ID becomes the table's Namespace text, which InsertStol_Into_Terasa_DSet
            ' converts back to compare with each row's RES_RL_ID.
            Return_Value.Namespace = inTableID
            Return_Value.Columns.Add("RES_ID", System.Type.GetType("System.Int32"))
            Return_Value.Columns.Add("RES_NAZIV", System.Type.GetType("System.String"))
            Return_Value.Columns.Add("RES_OPIS", System.Type.GetType("System.String"))
            Return_Value.Columns.Add("RES_POS_X", System.Type.GetType("System.Int32"))
            Return_Value.Columns.Add("RES_POS_Y", System.Type.GetType("System.Int32"))
            Return_Value.Columns.Add("RES_TIP_ID", System.Type.GetType("System.Int32"))
            Return_Value.Columns.Add("RES_RL_ID", System.Type.GetType("System.Int32"))
            Return Return_Value
        Catch ex As Exception
            ' Whatever was built before the failure is returned silently.
            Return Return_Value
        End Try
    End Function

    ''' <summary>
    ''' Counts matching rows in the raw resource table, including rows placed in no area table, and
    ''' the Integer is returned as Object because no return type is declared.
    ''' </summary>
    Public Function GetBrojStolova_ForTerasaID(ByVal terID As Integer)
        Try
            Dim counter_return As Integer = 0
            Dim intDex As Integer

            For intDex = 0 To Stolovi_Dtable.Rows.Count - 1
                If (terID = mod_convert_data_DB_To_APP_Get_INTEGER(Stolovi_Dtable.Rows(intDex)("RES_RL_ID"))) Then
                    counter_return += 1
                End If
            Next

            Return counter_return
        Catch ex As Exception
            ' An error gives zero with no message, the same value as an area with no resources.
            Return 0
        End Try
    End Function
End Class
