' Four record classes each copy one database row into public fields and write it back through a
' new DAL_DB_SERVIS opened with G_ConString on every call. EQ_EquipmentPropertyValue is built from
' a ready DataRow and saved with one insert-or-update call. The template value, template property
' and template classes reload themselves by ID through Refresh after Insert and Update. Refresh
' maps only the first row of the first result table. The property and template classes also keep a
' second result table, and the template adds display columns to its property table through
' ExtendPropertyTable.
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language
Public Class EQ_EquipmentPropertyValue
    Public PROPERTY_ID As Guid
    Public PROPERTY_NAME As String

    Public EQUIPMENT_ID As Guid
    Public EQUIPMENT_NAME As String

    Public PROPERTY_VALUE_ID As Guid
    Public PROPERTY_VALUE As String

    ''' <summary>
    ''' Maps one row from a query that joins property, equipment and value data. The value ID comes
    ''' from the PROPERTY_VALUE_LIST_ID column, and the equipment name is not read from the row, so
    ''' it starts as an empty string.
    ''' </summary>
    Public Sub New(oRow As DataRow)
        PROPERTY_ID = GetValue(oRow, "PROPERTY_ID")
        PROPERTY_NAME = GetValue(oRow, "PROPERTY_NAME")

        EQUIPMENT_ID = GetValue(oRow, "EQUIPMENT_ID")
        EQUIPMENT_NAME = ""

        PROPERTY_VALUE_ID = GetValue(oRow, "PROPERTY_VALUE_LIST_ID")
        PROPERTY_VALUE = GetValue(oRow, "PROPERTY_VALUE")
    End Sub
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Saves the object as it stands and does not reload itself afterwards, so nothing the database
    ''' sets is read back into the fields.
    ''' </summary>
    Public Sub InsertOrUpdate()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.EQUIPMENT_PROPERTIES_VALUES_InsertOrUpdate(Me)
        Catch ex As Exception
            ' The new Exception keeps the message and the caught exception's inner exception, not
            ' the caught exception itself, so callers see a plain Exception type; every database
            ' method in these classes rethrows this way.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
Public Class EQ_EquipmentTemplatePropertyValue
    Public ID As Guid
    Public PROPERTY_ID As Guid
    Public VALUE As String
    Public IS_ACTIVE As Boolean
    Public USER_ID_CREATED As Integer
    Public DATE_CREATED As Date
    Public Sub New(iID As Guid, Optional bLoadMainTemlate As Boolean = False)
        ID = iID
        Refresh()
    End Sub
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Refresh reloads by the current ID, and this Insert does not take a key back from the
    ''' database, so the new row is read back only if ID already held its key before the call.
    ''' </summary>
    Public Sub Insert()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.EQUIPMENT_TEMPLATE_PROPERTIES_VALUES_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.EQUIPMENT_TEMPLATE_PROPERTIES_VALUES_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.EQUIPMENT_TEMPLATE_PROPERTIES_VALUES_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Reads by ID and copies only the first returned row; with no rows every field keeps its
    ''' current value, and a missing record raises no error.
    ''' </summary>
    Public Sub Refresh()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            Dim oDT As DataTable = oDB.EQUIPMENT_TEMPLATE_PROPERTIES_VALUES_GetByID(Me.ID)
            If oDT.Rows.Count > 0 Then
                ID = GetValue(oDT.Rows(0), "ETPV_ID")
                VALUE = GetValue(oDT.Rows(0), "ETPV_VALUE")
                PROPERTY_ID = GetValue(oDT.Rows(0), "ETPV_ETP_ID")

                IS_ACTIVE = GetValue(oDT.Rows(0), "ETPV_IS_ACTIVE")
                USER_ID_CREATED = GetValue(oDT.Rows(0), "ETPV_USER_ID_CREATED")
                DATE_CREATED = GetValue(oDT.Rows(0), "ETPV_DATE_CREATED")
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
Public Class EQ_EquipmentTemplateProperty
    Public ID As Guid

    Public NAME As String

    Public TEMPLATE_ID As Guid
    Public TEMPLATE_NAME As String

    Public TYPE_ID As Integer

    Public IS_ACTIVE As Boolean
    Public IS_MANDATORY As Boolean
    Public IS_UNIQUE As Boolean
    Public USER_ID_CREATED As Integer
    Public DATE_CREATED As Date

    ''' <summary>
    ''' Second result table of Refresh, holding the property's values; it keeps its earlier content
    ''' when the query returns only one table.
    ''' </summary>
    Public DT_VALUES As DataTable

    Public ORDER As Integer

    Public Sub New(iID As Guid)
        ID = iID
        Refresh()
    End Sub
    Public Sub New()

    End Sub
    Public Sub Insert()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.EQUIPMENT_TEMPLATE_PROPERTIES_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.EQUIPMENT_TEMPLATE_PROPERTIES_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.EQUIPMENT_TEMPLATE_PROPERTIES_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Table 0 holds the property joined to its template, so TEMPLATE_NAME, creator and creation
    ''' date come from ET_ columns; table 1, when present, becomes DT_VALUES.
    ''' </summary>
    Public Sub Refresh()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            Dim oDT As DataTable
            Dim oDS As DataSet = oDB.EQUIPMENT_TEMPLATE_PROPERTIES_GetBY_ID(Me.ID)
            oDT = oDS.Tables(0)
            If oDT.Rows.Count > 0 Then
                ID = GetValue(oDT.Rows(0), "ETP_ID")
                TEMPLATE_ID = GetValue(oDT.Rows(0), "ETP_ET_ID")
                NAME = GetValue(oDT.Rows(0), "ETP_NAME")
                TYPE_ID = GetValue(oDT.Rows(0), "ETP_TYPE_ID")
                IS_ACTIVE = GetValue(oDT.Rows(0), "ETP_IS_ACTIVE")
                IS_MANDATORY = GetValue(oDT.Rows(0), "ETP_IS_MANDATORY")
                IS_UNIQUE = GetValue(oDT.Rows(0), "EPT_IS_UNIQUE")

                USER_ID_CREATED = GetValue(oDT.Rows(0), "ET_USER_ID_CREATED")
                DATE_CREATED = GetValue(oDT.Rows(0), "ET_DATE_CREATED")
                TEMPLATE_NAME = GetStringValue(oDT.Rows(0), "ET_NAME")
                ORDER = GetStringValue(oDT.Rows(0), "ETP_ORDER")
            End If

            If oDS.Tables.Count > 1 Then
                DT_VALUES = oDS.Tables(1)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
Public Class EQ_EquipmentTemplate
    Public ID As Guid
    Public NAME As String
    Public TYPE_ID As Integer
    Public IS_ACTIVE As Boolean
    Public IS_UNIQUE As Boolean
    Public USER_ID_CREATED As Integer
    Public DATE_CREATED As Date

    ''' <summary>
    ''' Property rows of the template as returned by the database, extended in place by
    ''' ExtendPropertyTable with text columns for display.
    ''' </summary>
    Public DT_PROPERTIES As DataTable

    ''' <summary>
    ''' With bLoadMainTemlate set, iID is ignored and the record returned by
    ''' EQUIPMENT_TEMPLATES_GeMainTemplate is loaded instead; otherwise the template with key iID is
    ''' loaded.
    ''' </summary>
    Public Sub New(iID As Guid, Optional bLoadMainTemlate As Boolean = False)
        If bLoadMainTemlate = True Then
            GetMainTemplate()
        Else
            ID = iID
            Refresh()
        End If
    End Sub
    Public Sub New()

    End Sub
    Public Sub Insert()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            ' Unlike the other classes here, this insert call returns the new key, which is stored
            ' before Refresh so the reload finds the inserted row.
            ID = oDB.EQUIPMENT_TEMPLATES_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.EQUIPMENT_TEMPLATES_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.EQUIPMENT_TEMPLATES_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same mapping as Refresh, but the database query picks the row instead of ID; ID is
    ''' overwritten with the returned key, so later Update or Delete calls act on that template.
    ''' </summary>
    Public Sub GetMainTemplate()

        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            Dim oDT As DataTable
            Dim oDS As DataSet = oDB.EQUIPMENT_TEMPLATES_GeMainTemplate()
            oDT = oDS.Tables(0)
            If oDT.Rows.Count > 0 Then
                ID = GetValue(oDT.Rows(0), "ET_ID")
                NAME = GetValue(oDT.Rows(0), "ET_NAME")
                TYPE_ID = GetValue(oDT.Rows(0), "ET_TYPE_ID")
                IS_ACTIVE = GetValue(oDT.Rows(0), "ET_ACTIVE")
                USER_ID_CREATED = GetValue(oDT.Rows(0), "ET_USER_ID_CREATED")
                DATE_CREATED = GetValue(oDT.Rows(0), "ET_DATE_CREATED")
            End If
            If oDS.Tables.Count > 1 Then
                DT_PROPERTIES = oDS.Tables(1)
                ExtendPropertyTable()
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Refresh()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            Dim oDT As DataTable
            Dim oDS As DataSet = oDB.EQUIPMENT_TEMPLATES_GetByID(Me.ID)
            oDT = oDS.Tables(0)
            If oDT.Rows.Count > 0 Then
                ID = GetValue(oDT.Rows(0), "ET_ID")
                NAME = GetValue(oDT.Rows(0), "ET_NAME")
                TYPE_ID = GetValue(oDT.Rows(0), "ET_TYPE_ID")
                IS_ACTIVE = GetValue(oDT.Rows(0), "ET_ACTIVE")
                USER_ID_CREATED = GetValue(oDT.Rows(0), "ET_USER_ID_CREATED")
                DATE_CREATED = GetValue(oDT.Rows(0), "ET_DATE_CREATED")
            End If

            If oDS.Tables.Count > 1 Then
                DT_PROPERTIES = oDS.Tables(1)
                ExtendPropertyTable()
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub ExtendPropertyTable()
        Try


            ' Columns are added only when TYPE is missing, because DataTable.Columns.Add throws on
            ' a duplicate name and this public method may run again on the same table.
            If Not DT_PROPERTIES.Columns.Contains("TYPE") Then
                DT_PROPERTIES.Columns.Add("TYPE")
                DT_PROPERTIES.Columns.Add("MANDATORY")
                DT_PROPERTIES.Columns.Add("ACTIVE")
                ' VALUES is created here but not filled by this method.
                DT_PROPERTIES.Columns.Add("VALUES")
            End If

            Dim iI As Integer
            For iI = 0 To DT_PROPERTIES.Rows.Count - 1
                ' Type 1 maps to the free-text label and type 2 to the value-list label; any other
                ' type ID leaves TYPE empty. Example: a row with ETP_TYPE_ID = 2 gets the text
                ' SetControlStatic returns for OPTION_TYPE_VALUE_LIST.
                If GetValue(DT_PROPERTIES.Rows(iI), "ETP_TYPE_ID") = 1 Then
                    DT_PROPERTIES.Rows(iI)("TYPE") = SetControlStatic("Slobodan tekst", "OPTION_TYPE_FREE_TEXT", False)
                ElseIf GetValue(DT_PROPERTIES.Rows(iI), "ETP_TYPE_ID") = 2 Then
                    DT_PROPERTIES.Rows(iI)("TYPE") = SetControlStatic("Predefinirana lista", "OPTION_TYPE_VALUE_LIST", False)
                End If

                ' MANDATORY and ACTIVE each get the BASE_YES or BASE_NO text, depending on the
                ' row's flag.
                If GetValue(DT_PROPERTIES.Rows(iI), "ETP_IS_MANDATORY") Then
                    DT_PROPERTIES.Rows(iI)("MANDATORY") = SetControlStatic("DA", "BASE_YES", False)
                Else
                    DT_PROPERTIES.Rows(iI)("MANDATORY") = SetControlStatic("NE", "BASE_NO", False)
                End If
                If GetValue(DT_PROPERTIES.Rows(iI), "ETP_IS_ACTIVE") Then
                    DT_PROPERTIES.Rows(iI)("ACTIVE") = SetControlStatic("DA", "BASE_YES", False)
                Else
                    DT_PROPERTIES.Rows(iI)("ACTIVE") = SetControlStatic("NE", "BASE_NO", False)
                End If

            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
