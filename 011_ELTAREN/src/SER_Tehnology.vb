' Two lookup classes, for technology groups and for technologies, each mirror one database record
' through DAL_DB_SERVIS. Both follow the same cycle: constructing with an ID calls Refresh, and
' Insert and Update call Refresh right after writing. That way the object ends up holding what the
' database actually stores. Every method opens its own DAL_DB_SERVIS and rewraps any error with
' the original message and inner exception, without showing anything to the user.
Imports DRATATO.mod_Global

Public Class SER_TehnologijaGrupa
    Public ID As Integer
    Public NAZIV As String

    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub

    Public Sub New()

    End Sub

    Public Sub Insert()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)

        Try
            ID = oDB.TEHNOLOGIJA_GRUPE_Insert(Me)
            ' Refresh runs with the new ID. If it fails, the record is already inserted while the
            ' caller still receives an exception.
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)

        Try
            oDB.TEHNOLOGIJA_GRUPE_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)

        Try
            ' Only ID goes to the data layer, and the instance keeps ID and NAZIV afterwards.
            oDB.TEHNOLOGIJA_GRUPE_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Refresh()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Dim dt As DataTable

        Try
            dt = oDB.TEHNOLOGIJA_GRUPE_GetByID(ID)

            ' When the ID has no row, the method returns quietly. A constructor given an unknown
            ' ID therefore yields an object with only ID set and NAZIV left as Nothing.
            If dt.Rows.Count > 0 Then
                ' ID is reassigned from the row's TG_ID, so the value read back from the database
                ' replaces the one used for the lookup.
                ID = GetValue(dt.Rows(0), "TG_ID")
                NAZIV = GetValue(dt.Rows(0), "TG_NAZIV")
            Else
                Exit Sub
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class

Public Class SER_Tehnologija
    Public ID As Integer
    Public NAZIV As String
    Public GRUPA_ID As Integer
    Public GRUPA_NAZIV As String
    Public IS_ACTIVE As Boolean
    Public TEH_PRICE_USER_SAT_VPC As Double
    Public TEH_PRICE_USER_SAT_NC As Double

    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub

    Public Sub New()

    End Sub

    Public Sub Insert()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)

        Try
            ' As in the group class, the returned key becomes ID before Refresh reloads all seven
            ' fields from the stored row.
            ID = oDB.TEHNOLOGIJE_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)

        Try
            oDB.TEHNOLOGIJE_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)

        Try
            oDB.TEHNOLOGIJE_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Refresh()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Dim dt As DataTable

        Try
            dt = oDB.TEHNOLOGIJE_GetByID(ID)

            If dt.Rows.Count > 0 Then

                ID = GetValue(dt.Rows(0), "TEH_ID")
                NAZIV = GetValue(dt.Rows(0), "TEH_NAZIV")
                GRUPA_ID = GetValue(dt.Rows(0), "TEH_TG_ID")
                ' GRUPA_NAZIV comes from the TG_NAZIV column of the same result. Changing GRUPA_ID
                ' does not update it until the next Refresh, which Update runs automatically.
                GRUPA_NAZIV = GetValue(dt.Rows(0), "TG_NAZIV")
                IS_ACTIVE = GetValue(dt.Rows(0), "TEH_ACTIVE")
                TEH_PRICE_USER_SAT_VPC = GetValue(dt.Rows(0), "TEH_PRICE_USER_SAT_VPC")
                TEH_PRICE_USER_SAT_NC = GetValue(dt.Rows(0), "TEH_PRICE_USER_SAT_NC")
            Else
                ' An unknown ID leaves every field unchanged, exactly as in
                ' SER_TehnologijaGrupa.Refresh.
                Exit Sub
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
'SER_TehnologijaGrupa
