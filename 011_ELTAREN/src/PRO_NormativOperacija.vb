' Holds one operation of a normative. Refresh loads it by ID through DAL_DB_NORMATIV into public
' fields, keeping the header table and an articles table, and Insert, Update and Delete write it
' back. GetDocumentPath builds and creates a per-operation folder from the configured documents
' root, NORMATIV_ID and ID, so both IDs must be loaded before it is called.
Imports DRATATO.mod_Global
Imports DRATATO.mod_IO_Files

Public Class PRO_NormativOperacija
    Private m_oDB As DAL_DB_SERVIS

    Public dtArticals As DataTable
    Public dtImput As DataTable
    Public dtZaglavlje As DataTable

    Public NORMATIV_NAZIV As String
    Public NORMATIV_ID As Integer
    Public ARTICAL_NAZIV As String
    Public ARTICAL_ID As Integer

    Public ID As Integer
    Public TEH_ID As Integer
    Public TEHNOLOGIJA As String
    Public JM As String

    Public SAT_VPC_STROJ As Double
    Public SAT_VPC_RADNIK As Double
    Public TEH_PRICE_USER_SAT_VPC As Double

    Public SAT_NABAVA_STROJ As Double
    Public SAT_NABAVA_RADNIK As Double

    Public HOURS_STROJ As Double ' vrijeme trajanja za stroj
    Public HOURS_RADNIK As Double  ' vrijeme trajanja za operaciju

    Public USERS_COUNT As Integer ' broj radnika na operaciji

    Public USER_ID_CREATED As Integer
    Public USER_CREATED As String
    Public OPIS As String

    Public ACTIV_AFTER_SNO_ID As Integer

    Public PARENT_OPERACIJA As String
    Public OPER_TEH As String
    Public STROJ As String
    Public STROJ_ID As Integer

    Public LABEL As String
    Public SNO_IMAGE_BYTE_ARR As Byte()
    Public COUNT As Double

    Public ID_DUPLICATED As Integer

    Public Sub New(iID As Integer)
        ID = iID
        Refresh()
    End Sub
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Expects at least two tables in the returned DataSet; a missing table 1 raises an error that
    ''' is rethrown. Only the first header row is mapped, and with none the fields keep their values
    ''' while both tables are still replaced.
    ''' </summary>
    Public Sub Refresh()
        Dim oDB As New DAL_DB_NORMATIV(G_ConString)
        Try
            Dim oDS As DataSet = oDB.NORMATIV_OPERACIJE_GetByID(Me.ID)

            dtZaglavlje = oDS.Tables(0)
            dtArticals = oDS.Tables(1)


            If dtZaglavlje.Rows.Count > 0 Then
                Dim oRow As DataRow = dtZaglavlje.Rows(0)
                Me.ID = GetValue(oRow, "NO_ID")
                Me.NORMATIV_ID = GetValue(oRow, "NO_NORM_ID")
                Me.NORMATIV_NAZIV = GetStringValue(oRow, "NORM_NAME")
                Me.TEH_ID = GetValue(oRow, "NO_TEH_ID")
                Me.TEHNOLOGIJA = GetValue(oRow, "TEH_NAZIV")
                Me.ARTICAL_ID = GetValue(oRow, "NORM_ARTIKAL_ID")
                Me.ARTICAL_NAZIV = GetValue(oRow, "ART_NAZIV")

                Me.JM = GetValue(oRow, "NO_JM")
                Me.HOURS_RADNIK = GetValue(oRow, "NO_HOURS_RADNIK")
                Me.HOURS_STROJ = GetValue(oRow, "NO_HOURS_STROJ")
                Me.USERS_COUNT = GetValue(oRow, "NO_USERS_COUNT")
                Me.SAT_VPC_STROJ = GetValue(oRow, "SO_PRICE_SAT_VPC")
                Me.SAT_NABAVA_STROJ = GetValue(oRow, "SO_PRICE_SAT_NABAVA")
                Me.SAT_NABAVA_RADNIK = GetValue(oRow, "TEH_PRICE_USER_SAT_NC")
                ' SAT_VPC_RADNIK and TEH_PRICE_USER_SAT_VPC are read from the same column, so they
                ' hold the same value after Refresh.
                Me.SAT_VPC_RADNIK = GetValue(oRow, "TEH_PRICE_USER_SAT_VPC")
                Me.OPIS = GetValue(oRow, "NO_OPIS")
                Me.ACTIV_AFTER_SNO_ID = GetValue(oRow, "NO_ACTIV_AFTER_SNO_ID")
                Me.PARENT_OPERACIJA = GetValue(oRow, "PARENT_OPERACIJA_TEH")
                Me.STROJ = GetValue(oRow, "SO_NAZIV")
                Me.STROJ_ID = GetValue(oRow, "NO_STROJ_ID")
                Me.LABEL = GetValue(oRow, "NO_LABEL")
                Me.SNO_IMAGE_BYTE_ARR = GetValue(oRow, "NO_IMAGE")

                Me.TEH_PRICE_USER_SAT_VPC = GetValue(oRow, "TEH_PRICE_USER_SAT_VPC")


                Me.COUNT = GetValue(oRow, "NO_COUNT")

            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the operation's folder under the documents root and creates it if needed. Returns an
    ''' empty string when no root is configured, the root does not exist or creation fails.
    ''' </summary>
    Public Function GetDocumentPath() As String
        Dim sPath As String = ""
        Try
            ' The local root setting takes precedence over the database one. A local value of only
            ' spaces counts as empty, so the database path is used.
            If String.IsNullOrWhiteSpace(G_Postavke_LOCAL.SER_PATH_LOCAL_NALOZI) = True Then
                sPath = G_Postavke_DB.SER_NALOZI_PATH.Trim
            Else
                sPath = G_Postavke_LOCAL.SER_PATH_LOCAL_NALOZI.Trim
            End If
            ' An empty root skips all folder handling, and the empty string is returned.
            If sPath <> "" Then
                ' Only the operation folders below the root are created; the root itself must
                ' already exist.
                If Not DirectoryExists(sPath) Then Return ""
                If sPath.EndsWith("\") = False Then sPath = sPath & "\"

                ' Example: root D:\Docs, NORMATIV_ID 12 and ID 345 give D:\Docs\12\345, with no
                ' trailing backslash.
                sPath = sPath & Me.NORMATIV_ID.ToString & "\" & Me.ID.ToString

                If Not DirectoryExists(sPath) Then
                    Dim oRes As ResultStruct = CreateDirectory(sPath)
                    ' A result code of -1 from CreateDirectory counts as failure.
                    If oRes.iCodeID = -1 Then
                        Return ""
                    End If
                End If

                Return sPath
            End If

        Catch ex As Exception
            ' After the message, the function returns whatever sPath held when the error occurred,
            ' which may be the root or the built folder rather than an empty string.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Return sPath
    End Function
    Public Sub Insert()
        Dim oDB As New DAL_DB_NORMATIV(G_ConString)
        Try
            ' The database returns the new key, which is stored in ID. No Refresh follows, so
            ' joined names such as NORMATIV_NAZIV are not loaded by this call.
            Me.ID = oDB.NORMATIV_OPERACIJE_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim oDB As New DAL_DB_NORMATIV(G_ConString)
        Try
            ' Writes the current field values by ID without reloading, so joined names and the
            ' header and article tables keep what Refresh last loaded.
            oDB.NORMATIV_OPERACIJE_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim oDB As New DAL_DB_NORMATIV(G_ConString)
        Try
            oDB.NORMATIV_OPERACIJE_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
