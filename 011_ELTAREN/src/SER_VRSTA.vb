' Represents one service order kind together with its linked warehouses, MT and PROF_CEN, each
' held as an ID and a display name. Saving goes through DAL_DB_SERVIS: Insert stores the new key
' in ID, Update keeps the current one, and both then call Refresh, so the name fields are reloaded
' for the stored IDs. Delete sends only ID and leaves the members as they were.
Imports DRATATO.mod_Global
Public Class SER_Vrsta
    Private m_ID As Integer
    Private m_NAZIV As String
    ''' <summary>
    ''' Each _ID field pairs with the string after it. Only the IDs come from SNV_ columns; the
    ''' names come from unprefixed columns of the same lookup.
    ''' </summary>
    Public SKLAD_ID_GOTOVI_PROIZVODI As Integer
    Public SKLAD_GOTOVI_PROIZVODI As String
    Public SKLAD_ID_REPRO_MATERIAL As Integer
    Public SKLAD_REPRO_MATERIAL As String
    Public SKLAD_ID_TRANZIT_PROIZVODNJA As Integer
    Public SKLAD_TRANZIT_PROIZVODNJA As String
    Public MT_ID As Integer
    Public MT As String
    Public PROF_CEN_ID As Integer
    Public PROF_CEN As String
    Public Property NAZIV() As String
        Get
            Return m_NAZIV
        End Get
        Set(ByVal value As String)
            m_NAZIV = value
        End Set
    End Property
    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal value As Integer)
            m_ID = value
        End Set
    End Property
    ''' <summary>
    ''' Assigns ID before Refresh, which reads by it. With no matching row, the object keeps that ID
    ''' and default values.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub
    Public Sub New()
    End Sub

    Public Sub Insert()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            ID = oDB.SERVISNINALOZI_VRSTA_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.SERVISNINALOZI_VRSTA_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Try
            oDB.SERVISNINALOZI_VRSTA_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Refresh()
        Dim oDB As New DAL_DB_SERVIS(G_ConString)
        Dim tblItem As DataTable
        Try
            ' Only the first row is used, and an empty result leaves every member unchanged.
            tblItem = oDB.SERVISNINALOZI_VRSTA_GetByID(ID)
            If tblItem.Rows.Count > 0 Then
                ID = CInt(GetValue(tblItem.Rows(0), "SNV_ID"))
                ' Strings go through GetStringValue while IDs go through GetValue and CInt. A
                ' failed ID conversion therefore ends Refresh with the members before it already
                ' overwritten.
                NAZIV = GetStringValue(tblItem.Rows(0), "SNV_NAME")
                SKLAD_ID_GOTOVI_PROIZVODI = CInt(GetValue(tblItem.Rows(0), "SNV_SKLAD_ID_GOTOVI_PROIZVODI"))
                SKLAD_GOTOVI_PROIZVODI = GetStringValue(tblItem.Rows(0), "SKLAD_GOTOVI_PROIZVODI")
                SKLAD_ID_REPRO_MATERIAL = CInt(GetValue(tblItem.Rows(0), "SNV_SKLAD_ID_REPRO_MATERIAL"))
                SKLAD_REPRO_MATERIAL = GetStringValue(tblItem.Rows(0), "SKLAD_REPRO_MATERIAL")
                SKLAD_ID_TRANZIT_PROIZVODNJA = CInt(GetValue(tblItem.Rows(0), "SNV_SKLAD_ID_TRANZIT_PROIZVODNJA"))
                SKLAD_TRANZIT_PROIZVODNJA = GetStringValue(tblItem.Rows(0), "SKLAD_TRANZIT_PROIZVODNJA")
                Me.MT_ID = CInt(GetValue(tblItem.Rows(0), "SNV_MT_ID"))
                MT = GetStringValue(tblItem.Rows(0), "MT")
                Me.PROF_CEN_ID = CInt(GetValue(tblItem.Rows(0), "SNV_PROF_CEN_ID"))
                PROF_CEN = GetStringValue(tblItem.Rows(0), "PROF_CEN")
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
