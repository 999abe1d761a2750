' Holds one equipment record from the service database and saves it through a DAL_DB_SERVIS
' instance that each method creates from G_ConString. Refresh is the only loading path: the Guid
' constructor, Insert and Update all end in it, so ID must identify the stored row before any of
' them runs. Refresh fills the scalar fields from the first result table and takes the property
' and document-count tables from the second and third. GetDocumentPath derives a folder for each
' piece of equipment from the configured root and ID, and creates the last folder level when it is
' missing.
Imports DRATATO
Public Class EQ_Equipment

    Public ID As Guid
    Public TEMPLATE_ID As Guid
    Public TEMPLATE_NAME As String
    Public NAME_FOOL As String
    Public NAME_ADITIONAL As String
    Public VOZILO_ID As Integer
    Public VOZILO As String
    Public PARENT_EQ_ID As Guid
    Public IS_ACTIVE As Boolean
    Public DESCRIPTION As String
    Public USER_ID_CREATED As Integer
    Public DATE_CREATED As Date
    Public USER_CREATED As String
    Public FOOL_PATH As String
    Public TEMPLATE_TYPE As Integer

    Public PART_GROUP_ID As Guid
    Public PART_GROUP_NAME As String

    Public PART_ID As Guid
    Public EQ_PART_NAME As String

    Public EQUIPMENT_MAIN_ID As Guid
    Public EQUIPMENT_MAIN_NAME As String

    Public EQUIPMENT_MAIN_PART_ID As Guid
    Public ORDER As Integer

    ''' <summary>
    ''' Assigned by Refresh only when the result set has a second table, and dtDocumentCounts only
    ''' when it has a third; otherwise they keep their previous value, which is Nothing on a new
    ''' object.
    ''' </summary>
    Public dtPROPERTIES As DataTable
    Public dtImput As DataTable
    Public dtDocumentCounts As DataTable

    ''' <summary>
    ''' Builds &lt;root&gt;\EQ\&lt;ID&gt;. Online, only TELRAVO_PATH is used, with no fallback
    ''' path. Returns "" when the root is blank or missing. For example, "D:\Docs" gives
    ''' "D:\Docs\EQ\&lt;guid&gt;".
    ''' </summary>
    Function GetDocumentPath() As String
        Dim Path As String = ""
        Try
            If Not IsOfflineMode() Then
                Path = G_Postavke_DB.TELRAVO_PATH.Trim
            Else
                Path = G_Postavke_LOCAL.TELRAVO_PATH_OFFLINE.Trim
            End If

            If Path <> "" Then
                If Not DirectoryExists(Path) Then Return ""
                ' The trailing-backslash check avoids a doubled separator, so "D:\Docs\" also
                ' gives "D:\Docs\EQ\<guid>".
                If Not Path.Trim.EndsWith("\") Then
                    Path = Path & "\EQ\"
                Else
                    Path = Path & "EQ\"
                End If
                Path = Path & Me.ID.ToString
                If Not DirectoryExists(Path) Then
                    ' Only the final ID folder is created here; a result code of -1 from
                    ' CreateDirectory makes the method return "" instead of the path.
                    Dim oResult As ResultStruct = CreateDirectory(Path)
                    If oResult.iCodeID = -1 Then
                        Return ""
                    End If
                End If
                Return Path
            End If
        Catch ex As Exception
            ' Exceptions are shown to the user rather than rethrown, and the method then returns
            ' whatever Path held when the failure happened.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Return Path
    End Function

    ''' <summary>
    ''' Loads at once; if no row matches gID, the object keeps gID and every other field stays at
    ''' its default.
    ''' </summary>
    Sub New(gID As Guid)
        Me.ID = gID
        Refresh()
    End Sub
    Sub New()
    End Sub

    ''' <summary>
    ''' Refresh reloads by Me.ID after the insert, so ID must already hold the key the stored row
    ''' will have.
    ''' </summary>
    Sub Insert()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.EQUIPMENT_Insert(Me)
            Refresh()
        Catch ex As Exception
            ' Callers get a new plain Exception with the caught message and the caught exception's
            ' inner exception; the other data methods here wrap errors the same way.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Sub Update()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.EQUIPMENT_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike Update, this does not call Refresh, so the fields stay as the caller set them.
    ''' </summary>
    Sub Update_Activity_ORDER()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.EQUIPMENT_PART_Update_ACTIVITY_ORDER(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Sub Delete()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.EQUIPMENT_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Sub Refresh()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            Dim ds As DataSet = oDB.EQUIPMENT_GetByID(Me.ID)
            Dim dt As DataTable = ds.Tables(0)
            ' With no matching row nothing is assigned and no error is raised, so the object keeps
            ' its current values.
            If dt.Rows.Count > 0 Then
                ID = GetValue(dt.Rows(0), "EQ_ID")
                TEMPLATE_ID = GetValue(dt.Rows(0), "EQ_ET_ID")
                TEMPLATE_NAME = GetStringValue(dt.Rows(0), "ET_NAME")
                NAME_FOOL = GetStringValue(dt.Rows(0), "EQUIPMENT_NAME")
                NAME_ADITIONAL = GetStringValue(dt.Rows(0), "EQ_NAME_ADITIONAL")
                VOZILO_ID = GetValue(dt.Rows(0), "EQ_VOZILO_ID")
                VOZILO = GetStringValue(dt.Rows(0), "SERVIS_OBJECT_NAME")
                PARENT_EQ_ID = GetValue(dt.Rows(0), "EQ_PARENT_EQ_ID")
                IS_ACTIVE = GetValue(dt.Rows(0), "EQ_ACTIVE")
                DESCRIPTION = GetStringValue(dt.Rows(0), "EQ_DESCRIPTION")
                USER_ID_CREATED = GetValue(dt.Rows(0), "EQ_USER_ID_CREATED")
                USER_CREATED = GetValue(dt.Rows(0), "USER_CREATED")
                DATE_CREATED = GetValue(dt.Rows(0), "EQ_DATE_CREATED")
                FOOL_PATH = GetStringValue(dt.Rows(0), "FOOL_PATH")
                TEMPLATE_TYPE = GetStringValue(dt.Rows(0), "ET_TYPE_ID")
                ORDER = GetStringValue(dt.Rows(0), "EQ_ORDER")

                PART_GROUP_ID = GetValue(dt.Rows(0), "EQ_PART_GROUP_ID")
                PART_GROUP_NAME = GetStringValue(dt.Rows(0), "PART_GROUP_NAME")

                PART_ID = GetValue(dt.Rows(0), "EQ_PART_ID")
                EQ_PART_NAME = GetStringValue(dt.Rows(0), "PART_NAME")

                EQUIPMENT_MAIN_ID = GetValue(ds.Tables(0).Rows(0), "EQUIPMENT_MAIN_ID")
                EQUIPMENT_MAIN_NAME = GetStringValue(ds.Tables(0).Rows(0), "EQUIPMENT_MAIN_NAME")

                If ds.Tables.Count > 1 Then
                    dtPROPERTIES = ds.Tables(1)
                End If


                If ds.Tables.Count > 2 Then
                    dtDocumentCounts = ds.Tables(2)
                End If
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


End Class
