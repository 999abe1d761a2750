' Wraps two kinds of records, a touch group and the link that places an article in such a group,
' with its position and color. Each class keeps one row's columns in fields and moves them through
' a DAL_DB_FINANCE instance, built fresh per call from G_ConString. Refresh loads the row for the
' current ID, and the ID constructor sets ID first and then calls it. Insert stores the ID it gets
' back, so Update and Delete then act on that row.
Imports DRATATO

Public Class FIN_ArticalGrupaTOUCH_ARTICAL_ITEM
    Public ID As Integer
    Public ARTIKAL_ID As Integer
    Public TOUCH_GROUP_ID As Integer
    Public ORDER As Integer

    Public ARTIKAL_NAME As String
    Public TOUCH_GROUP_NAME As String

    Public COLOR As Integer

    ''' <summary>
    ''' Copies the first returned row into every field, names included; when no row comes back,
    ''' every field keeps its earlier value, so New(5) with no row 5 leaves ID 5 and the rest at 0
    ''' or Nothing.
    ''' </summary>
    Public Sub Refresh()
        Dim L_DAL_DB_FINANCE As New DAL_DB_FINANCE(G_ConString)
        Try
            Dim l_DataTable As DataTable = L_DAL_DB_FINANCE.ARTIKALGRUPETOUCHARTICAL_GetByID(ID)
            If l_DataTable.Rows.Count > 0 Then
                ID = CInt(GetValue(l_DataTable.Rows(0), "AGTA_ID"))
                ARTIKAL_ID = CInt(GetValue(l_DataTable.Rows(0), "AGTA_ARTIKAL_ID"))
                TOUCH_GROUP_ID = CInt(GetValue(l_DataTable.Rows(0), "AGTA_AGT_ID"))
                ORDER = CInt(GetValue(l_DataTable.Rows(0), "AGTA_ORDER"))

                ARTIKAL_NAME = CStr(GetValue(l_DataTable.Rows(0), "ART_NAZIV"))
                TOUCH_GROUP_NAME = CStr(GetValue(l_DataTable.Rows(0), "AGT_NAME"))

                COLOR = CInt(GetValue(l_DataTable.Rows(0), "AGTA_COLOR"))
            Else
            End If
        Catch ex As Exception
            ' Errors show a dialog and are also rethrown, so callers still see the failure; the
            ' new exception carries ex.Message and ex.InnerException rather than ex itself.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    Public Sub New(ByVal iID As Integer)

        ID = iID

        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Leaves ID at 0 for a record that Insert has not yet stored.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Sub Insert()
        Dim L_DAL_DB_FINANCE As New DAL_DB_FINANCE(G_ConString)
        Try
            ' The whole object goes to the insert, and the returned value becomes ID for later
            ' Update or Delete calls.
            ID = L_DAL_DB_FINANCE.ARTIKALGRUPETOUCHARTICAL_Insert(Me)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim L_DAL_DB_FINANCE As New DAL_DB_FINANCE(G_ConString)
        Try
            ' Unlike the group's Update, this one also replaces ID with the returned value.
            ID = L_DAL_DB_FINANCE.ARTIKALGRUPETOUCHARTICAL_Update(Me)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    Public Sub Delete()
        Dim L_DAL_DB_FINANCE As New DAL_DB_FINANCE(G_ConString)
        Try
            ' Only ID is sent; the fields in memory stay as they were after the delete.
            L_DAL_DB_FINANCE.ARTIKALGRUPETOUCHARTICAL_Delete(ID)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
Public Class FIN_ArticalGrupaTOUCH
    Public Property ID As Integer
    Public Property NAZIV As String
    Public ORDER As Integer

    Public PP_ID As Integer
    Public PP_OZNAKA As String


    ''' <summary>
    ''' Same loading rule as the item's Refresh: the first row overwrites the fields, and no row
    ''' leaves them unchanged.
    ''' </summary>
    Public Sub Refresh()
        Dim L_DAL_DB_FINANCE As New DAL_DB_FINANCE(G_ConString)
        Try
            Dim l_DataTable As DataTable = L_DAL_DB_FINANCE.ARTIKALGRUPETOUCH_GetByID(ID)
            If l_DataTable.Rows.Count > 0 Then
                ID = CInt(GetValue(l_DataTable.Rows(0), "AGT_ID"))
                NAZIV = CStr(GetValue(l_DataTable.Rows(0), "AGT_NAME"))
                ORDER = CInt(GetValue(l_DataTable.Rows(0), "AGT_ORDER"))
                ' PP_ID and PP_OZNAKA are read from the same row as the group columns.
                PP_ID = CInt(GetValue(l_DataTable.Rows(0), "PP_ID"))
                PP_OZNAKA = CStr(GetValue(l_DataTable.Rows(0), "PP_OZNAKA"))
            Else
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    Public Sub New(ByVal iID As Integer)

        ID = iID

        Me.Refresh()

    End Sub

    Public Sub New()

    End Sub

    Public Sub Insert()
        Dim L_DAL_DB_FINANCE As New DAL_DB_FINANCE(G_ConString)
        Try
            ID = L_DAL_DB_FINANCE.ARTIKALGRUPETOUCH_Insert(Me)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim L_DAL_DB_FINANCE As New DAL_DB_FINANCE(G_ConString)
        Try
            ' The result of the call is not kept, so ID stays as it was.
            L_DAL_DB_FINANCE.ARTIKALGRUPETOUCH_Update(Me)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    Public Sub Delete()
        Dim L_DAL_DB_FINANCE As New DAL_DB_FINANCE(G_ConString)
        Try
            L_DAL_DB_FINANCE.ARTIKALGRUPETOUCH_Delete(ID)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
