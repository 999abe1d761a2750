' Holds one operation of a work order as a set of public fields and moves it between the database,
' grid rows and the file system. Fields are filled either by Refresh, which loads a record by ID
' through DAL_DB_SERVIS, or by the grid-row constructor, which copies cells from an UltraGridRow.
' Insert, Update and Delete hand the object or its ID to the data layer, and Insert writes the new
' key back into ID. GetDocumentPath builds a per-operation folder from the settings and from SN_ID
' and ID, so both must be set before it is called.
Imports DRATATO

Public Class SER_Operacija

    Dim m_oDB As DAL_DB_SERVIS

    ''' <summary>
    ''' Item rows for this operation: the second table returned by the get-by-ID call in Refresh.
    ''' </summary>
    Public dtArticals As DataTable
    Public dtImput As DataTable
    ''' <summary>
    ''' Header data from the first table returned by Refresh. Row 0 of this table is the source of
    ''' the scalar fields.
    ''' </summary>
    Public dtZaglavlje As DataTable
    Public SN_LABEL As String
    Public ID As Integer
    Public TEH_ID As Integer
    Public TEHNOLOGIJA As String
    Public SN_ID As Integer
    Public JM As String
    Public SAT_VPC_STROJ As Double
    Public SAT_VPC_RADNIK As Double
    Public SAT_NC_RADNIK As Double
    Public SAT_NABAVA_STROJ As Double
    Public COUNT As Double
    Public HOURS_STROJ As Double
    Public HOURS_RADNIK As Double
    Public USERS_COUNT As Integer
    Public USER_ID As Integer
    Public USER_ASSIGNED As String
    Public HITNO As Boolean
    Public OPIS As String
    Public ACTIV_AFTER_SNO_ID As Integer
    Public PARENT_OPERACIJA As String
    Public DATE_PLAN_START As Date
    Public DATE_PLAN_FINISHED As Date
    Public DATE_FINISHED As Date
    Public SNS_ID As Integer
    Public STATUS As String
    Public USER_ID_CREATED As Integer
    Public USER_CREATED As String
    Public OPER_TEH As String
    Public STROJ As String
    Public STROJ_ID As Integer

    Public LABEL As String
    Public SNO_IMAGE_BYTE_ARR As Byte()
    Public SNO_NO_ID As Integer

    Public SN_NORM_ARTIKAL_ID As Integer

    ''' <summary>
    ''' Sets ID first because Refresh uses it as the lookup key; the fields are filled straight from
    ''' the database.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Builds the object from a grid row without a database call. Any exception is swallowed, so
    ''' fields assigned before the failing cell keep their values and the rest stay at their
    ''' defaults. Unlike Refresh, this path sets OPER_TEH and leaves SAT_NC_RADNIK, COUNT and
    ''' SNO_NO_ID at their defaults.
    ''' </summary>
    Public Sub New(oRow As Infragistics.Win.UltraWinGrid.UltraGridRow)
        Try
            ID = mod_Global.GetValue(oRow, "SNO_ID")

            SN_LABEL = mod_Global.GetValue(oRow, "SN_LABEL")
            TEH_ID = mod_Global.GetValue(oRow, "SNO_TEH_ID")
            TEHNOLOGIJA = mod_Global.GetValue(oRow, "TEH_NAZIV")

            SN_ID = mod_Global.GetValue(oRow, "SNO_SN_ID")
            JM = mod_Global.GetValue(oRow, "SNO_JM")
            SAT_VPC_STROJ = mod_Global.GetValue(oRow, "SNO_PRICE_SAT_VPC_STROJ")
            SAT_NABAVA_STROJ = mod_Global.GetValue(oRow, "SNO_PRICE_SAT_NABAVA_STROJ")
            SAT_VPC_RADNIK = mod_Global.GetValue(oRow, "SNO_PRICE_SAT_VPC_RADNIK")
            HOURS_RADNIK = mod_Global.GetValue(oRow, "SNO_HOURS_RADNIK")
            HOURS_STROJ = mod_Global.GetValue(oRow, "SNO_HOURS_STROJ")

            USERS_COUNT = mod_Global.GetValue(oRow, "SNO_USERS_COUNT")
            USER_ID = mod_Global.GetValue(oRow, "SNO_USER_ID")
            USER_ASSIGNED = mod_Global.GetValue(oRow, "USER_ASSIGNED")

            HITNO = mod_Global.GetValue(oRow, "SNO_HITNO")
            OPIS = mod_Global.GetValue(oRow, "SNO_OPIS")
            ACTIV_AFTER_SNO_ID = mod_Global.GetValue(oRow, "SNO_ACTIV_AFTER_SNO_ID")
            PARENT_OPERACIJA = mod_Global.GetValue(oRow, "PARENT_OPERACIJA_TEH")

            DATE_PLAN_START = mod_Global.GetValue(oRow, "SNO_DATE_PLAN_START")
            DATE_PLAN_FINISHED = mod_Global.GetValue(oRow, "SNO_DATE_PLAN_FINISHED")
            DATE_FINISHED = mod_Global.GetValue(oRow, "SNO_DATE_FINISHED")

            SNS_ID = mod_Global.GetValue(oRow, "SNO_SNS_ID")
            STATUS = mod_Global.GetValue(oRow, "SNS_NAME")

            ' Combines the technology name and the description with " - ", so "Varenje" and
            ' "prirubnica" give "Varenje - prirubnica". The description is read through
            ' GetValueString, not GetValue.
            OPER_TEH = mod_Global.GetValue(oRow, "TEH_NAZIV") + " - " + mod_Global.GetValueString(oRow, "SNO_OPIS")

            STROJ = mod_Global.GetValue(oRow, "SO_NAZIV")

            STROJ_ID = mod_Global.GetValue(oRow, "SNO_STROJ_ID")

            LABEL = mod_Global.GetValue(oRow, "SNO_LABEL")
            SNO_IMAGE_BYTE_ARR = mod_Global.GetValue(oRow, "SNO_IMAGE")

            SN_NORM_ARTIKAL_ID = mod_Global.GetValue(oRow, "SN_NORM_ARTIKAL_ID")

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reloads the record for the current ID. The data layer returns a set with the header in table
    ''' 0 and the items in table 1.
    ''' </summary>
    Public Sub Refresh()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)

        Try
            ' The get-by-ID call runs twice, once for each table, so the header and the items come
            ' from separate queries.
            dtZaglavlje = oDB.SERVISNINALOZI_OPERACIJE_GetByID(ID).Tables(0)
            dtArticals = oDB.SERVISNINALOZI_OPERACIJE_GetByID(ID).Tables(1)

            ' With no header row the scalar fields keep their previous values; only the two tables
            ' are replaced.
            If dtZaglavlje.Rows.Count > 0 Then
                Dim oRow = dtZaglavlje.Rows(0)
                ID = mod_Global.GetValue(oRow, "SNO_ID")

                SN_LABEL = mod_Global.GetValue(oRow, "SN_LABEL")
                TEH_ID = mod_Global.GetValue(oRow, "SNO_TEH_ID")
                TEHNOLOGIJA = mod_Global.GetValue(oRow, "TEH_NAZIV")
                SN_ID = mod_Global.GetValue(oRow, "SNO_SN_ID")
                JM = mod_Global.GetValue(oRow, "SNO_JM")
                SAT_VPC_STROJ = mod_Global.GetValue(oRow, "SNO_PRICE_SAT_VPC_STROJ")
                SAT_NABAVA_STROJ = mod_Global.GetValue(oRow, "SNO_PRICE_SAT_NABAVA_STROJ")
                SAT_VPC_RADNIK = mod_Global.GetValue(oRow, "SNO_PRICE_SAT_VPC_RADNIK")
                SAT_NC_RADNIK = mod_Global.GetValue(oRow, "SNO_PRICE_SAT_NC_RADNIK")
                HOURS_RADNIK = mod_Global.GetValue(oRow, "SNO_HOURS_RADNIK")
                HOURS_STROJ = mod_Global.GetValue(oRow, "SNO_HOURS_STROJ")
                USERS_COUNT = mod_Global.GetValue(oRow, "SNO_USERS_COUNT")
                USER_ID = mod_Global.GetValue(oRow, "SNO_USER_ID")
                USER_ASSIGNED = mod_Global.GetValue(oRow, "USER_ASSIGNED")

                HITNO = mod_Global.GetValue(oRow, "SNO_HITNO")
                OPIS = mod_Global.GetValue(oRow, "SNO_OPIS")
                ACTIV_AFTER_SNO_ID = mod_Global.GetValue(oRow, "SNO_ACTIV_AFTER_SNO_ID")
                PARENT_OPERACIJA = mod_Global.GetValue(oRow, "PARENT_OPERACIJA_TEH")

                DATE_PLAN_START = mod_Global.GetValue(oRow, "SNO_DATE_PLAN_START")
                DATE_PLAN_FINISHED = mod_Global.GetValue(oRow, "SNO_DATE_PLAN_FINISHED")
                DATE_FINISHED = mod_Global.GetValue(oRow, "SNO_DATE_FINISHED")

                SNS_ID = mod_Global.GetValue(oRow, "SNO_SNS_ID")
                STATUS = mod_Global.GetValue(oRow, "SNS_NAME")

                STROJ = mod_Global.GetValue(oRow, "SO_NAZIV")
                STROJ_ID = mod_Global.GetValue(oRow, "SNO_STROJ_ID")

                LABEL = mod_Global.GetValue(oRow, "SNO_LABEL")
                SNO_IMAGE_BYTE_ARR = mod_Global.GetValue(oRow, "SNO_IMAGE")

                COUNT = mod_Global.GetValue(oRow, "SNO_COUNT")

                SNO_NO_ID = mod_Global.GetValue(oRow, "SNO_NO_ID")

                SN_NORM_ARTIKAL_ID = mod_Global.GetValue(oRow, "SN_NORM_ARTIKAL_ID")

            End If
        Catch ex As Exception
            ' Rethrows with the original message and inner exception, wrapped in a plain
            ' Exception, so callers cannot rely on the original exception type.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Returns the folder for this operation's documents and creates it if needed. An empty string
    ''' means there is no usable folder.
    ''' </summary>
    Public Function GetDocumentPath() As String
        Dim sPath As String = ""
        Try
            ' The local setting wins over the database setting. A local value of only spaces
            ' counts as empty, so the database path is used.
            If String.IsNullOrWhiteSpace(G_Postavke_LOCAL.SER_PATH_LOCAL_NALOZI) Then
                sPath = G_Postavke_DB.SER_NALOZI_PATH.Trim
            Else
                sPath = G_Postavke_LOCAL.SER_PATH_LOCAL_NALOZI.Trim
            End If


            ' With no path in either setting, the final return gives the empty string.
            If sPath <> "" Then
                ' The base folder must already exist; only the two levels below it are created
                ' here.
                If DirectoryExists(sPath) = False Then Return ""

                ' Adds a trailing backslash so the IDs are appended as a subfolder and not joined
                ' onto the last folder name.
                If sPath.EndsWith("\") = False Then sPath = sPath & "\"

                ' With base "D:\Nalozi", SN_ID 15 and ID 42, this gives "D:\Nalozi\15\42": one
                ' folder per order, with one subfolder per operation.
                sPath = sPath & SN_ID.ToString + "\" + ID.ToString

                If DirectoryExists(sPath) = False Then
                    Dim oRes = CreateDirectory(sPath)

                    ' A result code of -1 from CreateDirectory means creation failed, so no path
                    ' is returned.
                    If oRes.iCodeID = -1 Then Return ""
                End If

                Return sPath
            End If
        Catch ex As Exception
            ' Errors are shown to the user and not thrown. Execution then reaches the final return
            ' with whatever sPath held at that point.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        Return sPath
    End Function


    Public Sub Insert()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)

        Try
            ' Stores the value returned by the insert as ID, so that later Update, Delete or
            ' GetDocumentPath calls use the new record's key.
            Me.ID = oDB.SERVISNINALOZI_OPERACIJE_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)

        Try
            ' Passes the whole object, so every public field at the time of the call is available
            ' to the data layer.
            oDB.SERVISNINALOZI_OPERACIJE_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)

        Try
            ' Only ID is needed. The other fields are ignored.
            oDB.SERVISNINALOZI_OPERACIJE_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
