' Holds one service action record, linked to a service order and to equipment, and loads, saves
' and deletes it through DAL_DB_SERVIS by ID_UQ. Refresh copies the first row of the lookup into
' the fields and keeps the whole table in dtRadnja; the Guid constructor runs it immediately.
' Insert, Update and Delete use the oDB field and do not reload afterwards. GetDocumentPath
' derives a folder for each action under the configured root.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Public Class SER_RADNJA

    ''' <summary>
    ''' Insert, Update and Delete assign this anew before each call, while Refresh uses its own
    ''' local instance.
    ''' </summary>
    Dim oDB As DAL_DB_SERVIS

    Public ID_UQ As Guid
    Public DATE_CREATED As Date
    Public DATE_DOCUMENT As Date

    Public SERVISNI_NALOG_LABEL As String
    Public SERVISNI_NALOG_ID As Integer
    Public SERVISNI_NALOG_ID_U As Guid

    Public EQUIPMENT_ID As Guid
    Public EQUIPMENT_NAME As String
    Public EQUIPMENT_MAIN_ID As Guid
    Public EQUIPMENT_MAIN_NAME As String


    Public DESCRIPTION As String
    Public TITLE As String
    Public USER_NAZIV_CREATED As String
    Public USER_ID_CREATED As Integer

    Public dtRadnja As DataTable
    Sub Refresh()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        oDB = New DAL_DB_SERVIS(G_ConString)
        Try
            Dim dt As DataTable = oDB.SRV_RADNJE_GetBY_ID(ID_UQ)
            If dt.Rows.Count > 0 Then
                ' The whole lookup table is kept, so rows beyond the first are still reachable
                ' after the fields are filled from row 0.
                dtRadnja = dt
                ID_UQ = GetValue(dt.Rows(0), "RAD_ID")

                USER_NAZIV_CREATED = GetValue(dt.Rows(0), "USER_CREATED")
                USER_ID_CREATED = GetValue(dt.Rows(0), "RAD_USER_ID_CREATED")
                DESCRIPTION = GetValue(dt.Rows(0), "RAD_OPIS")
                TITLE = GetValue(dt.Rows(0), "RAD_TITLE")
                DATE_CREATED = GetValue(dt.Rows(0), "RAD_DATE_CREATED")
                DATE_DOCUMENT = GetValue(dt.Rows(0), "RAD_DATE")
                SERVISNI_NALOG_ID = GetValue(dt.Rows(0), "RAD_SN_ID")
                SERVISNI_NALOG_ID_U = GetValue(dt.Rows(0), "SN_ID_U")
                SERVISNI_NALOG_LABEL = GetValue(dt.Rows(0), "SN_LABEL")

                EQUIPMENT_ID = GetValue(dt.Rows(0), "RAD_EQ_ID")
                EQUIPMENT_NAME = GetStringValue(dt.Rows(0), "EQUIPMENT_NAME")
                EQUIPMENT_MAIN_ID = GetValue(dt.Rows(0), "RAD_EQ_MAIN_ID")
                EQUIPMENT_MAIN_NAME = GetStringValue(dt.Rows(0), "EQUIPMENT_MAIN_NAME")

            Else
                ' Unlike the equipment classes, a missing row is an error here, and it goes
                ' through the catch below like any other failure.
                Throw New Exception("Ne postoji!", New Exception)
            End If
        Catch ex As Exception
            ' Every failure is both shown to the user and rethrown as a plain Exception with the
            ' original message and inner exception, so the Guid constructor fails for an unknown
            ' ID.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub New(gID As Guid)
        Me.ID_UQ = gID
        Refresh()
    End Sub
    ''' <summary>
    ''' No Refresh follows the insert, so fields not set by the caller stay unset.
    ''' </summary>
    Sub Insert()
        oDB = New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.SRV_RADNJE_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub Update()
        oDB = New DAL_DB_SERVIS(G_ConString)
        Try

            oDB.SRV_RADNJE_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub Delete()
        oDB = New DAL_DB_SERVIS(G_ConString)
        Try

            oDB.SRV_RADNJE_Delete(Me.ID_UQ)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
    ''' <summary>
    ''' A Nothing row produces the same message box and rethrown exception as a failed Refresh.
    ''' </summary>
    Sub New(oRow As UltraGridRow)
        Try
            If oRow IsNot Nothing Then

            Else
                Throw New Exception("Ne postoji!", New Exception)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Sub New()

    End Sub


    ''' <summary>
    ''' Builds &lt;root&gt;\CORESPODANCE\&lt;ID_UQ&gt; and creates the last folder if it is missing.
    ''' Online, the root is TELRAVO_PATH, or SER_NALOZI_PATH when that is blank. Offline, it is the
    ''' local offline path. Returns "" when no root is configured or the root folder does not exist.
    ''' </summary>
    Function GetDocumentPath() As String
        Dim Path As String = ""
        Try
            If Not IsOfflineMode() Then
                '################### Kada NIJE  OFFLINE
                If G_Postavke_DB.TELRAVO_PATH.Trim = "" Then
                    Path = G_Postavke_DB.SER_NALOZI_PATH.Trim
                Else
                    Path = G_Postavke_DB.TELRAVO_PATH.Trim
                End If
            Else
                '################### Kada JESTE OFFLINE
                Path = G_Postavke_LOCAL.TELRAVO_PATH_OFFLINE.Trim
            End If

            If Path <> "" Then
                If Not DirectoryExists(Path) Then Return ""
                ' Example: root "E:\Data" gives "E:\Data\CORESPODANCE\<ID_UQ>", and "E:\Data\"
                ' gives the same path without a doubled backslash.
                If Not Path.EndsWith("\") Then
                    Path = Path & "\CORESPODANCE\"
                Else
                    Path = Path & "CORESPODANCE\"
                End If
                Path = Path & Me.ID_UQ.ToString
                If Not DirectoryExists(Path) Then
                    Dim oResult As ResultStruct = CreateDirectory(Path)
                    ' A -1 result from CreateDirectory is returned as "", the same as a missing
                    ' root.
                    If oResult.iCodeID = -1 Then
                        Return ""
                    End If
                End If
                Return Path
            End If
        Catch ex As Exception
            ' Exceptions here are only shown, not rethrown, and Path is returned as it stood when
            ' the failure happened.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Return Path
    End Function

End Class
