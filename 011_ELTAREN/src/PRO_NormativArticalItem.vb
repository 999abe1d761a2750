' Represents one article line of a normative and passes itself to DAL_DB_NORMATIV for insert,
' update and delete. It is built from a grid row or from a DataRow plus the owning normative's ID.
' The two constructors read different columns: only the grid one reads CODE and IS_USLUGA, and
' only the DataRow one reads DELETED and sets NORNATIV_ID. Unlike the normative class, nothing is
' reloaded after a write.
Imports DRATATO

Public Class PRO_NormativArticalItem

    Private m_oDB As DAL_DB_NORMATIV
    Private m_dtArtical As DataTable
    Public ID As Integer

    Public NORNATIV_ID As Integer 'id normative
    Public ARTIKAL As String
    Public ARTIKAL_OPIS As String
    Public SIFRA As String
    Public JED_MJERE As String
    Public COUNT As Double

    Public NC As Double
    Public VPC As Double

    Public ARTIKAL_ID As Integer ' id artikla
    ''' <summary>
    ''' Filled only by the DataRow constructor; the grid-row constructor leaves it False.
    ''' </summary>
    Public DELETED As Boolean
    Public ARTICAL_IS_USLUGA As Boolean
    ''' <summary>
    ''' No constructor here assigns it, so it stays 0 unless a caller sets it.
    ''' </summary>
    Public TAX_ID As Integer
    ''' <summary>
    ''' Leaves NORNATIV_ID at 0, so a caller has to set it to tie the item to a normative.
    ''' </summary>
    Public Sub New(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow)
        Try
            ID = mod_Global.GetValue(oRow, "ID")
            ARTIKAL_ID = mod_Global.GetValue(oRow, "ARTIKAL_ID")
            ARTIKAL = mod_Global.GetValue(oRow, "NAZIV")
            SIFRA = mod_Global.GetValue(oRow, "CODE")
            ARTIKAL_OPIS = mod_Global.GetValue(oRow, "OPIS")
            COUNT = mod_Global.GetValue(oRow, "QUANTITY")
            JED_MJERE = mod_Global.GetValue(oRow, "JED_MJERE")
            ARTICAL_IS_USLUGA = mod_Global.GetValue(oRow, "IS_USLUGA")
            NC = mod_Global.GetValue(oRow, "NC")
            VPC = mod_Global.GetValue(oRow, "VPC")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub New(ByVal oRow As DataRow, ByVal iID As Integer)
        Try
            ' With a Nothing row, no field is set, not even NORNATIV_ID, so the object keeps all
            ' defaults.
            If Not oRow Is Nothing Then
                ID = mod_Global.GetValue(oRow, "ID")
                NORNATIV_ID = iID
                ARTIKAL_ID = mod_Global.GetValue(oRow, "ARTIKAL_ID")
                ARTIKAL = mod_Global.GetValue(oRow, "NAZIV")
                ARTIKAL_OPIS = mod_Global.GetValue(oRow, "OPIS")
                COUNT = mod_Global.GetValue(oRow, "QUANTITY")
                DELETED = mod_Global.GetValue(oRow, "DELETED")
                JED_MJERE = mod_Global.GetValue(oRow, "JED_MJERE")
                NC = mod_Global.GetValue(oRow, "NC")
                VPC = mod_Global.GetValue(oRow, "VPC")
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub New()
    End Sub

    Public Sub Insert()
        Dim oDB As DAL_DB_NORMATIV
        oDB = New DAL_DB_NORMATIV(mod_Global.G_ConString)
        Try
            ' Keeps the ID returned by the data layer so later Update or Delete calls address the
            ' new row.
            ID = oDB.NORMATIVARTIKALS_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim oDB As DAL_DB_NORMATIV
        oDB = New DAL_DB_NORMATIV(mod_Global.G_ConString)
        Try
            oDB.NORMATIVARTIKALS_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim oDB As DAL_DB_NORMATIV
        oDB = New DAL_DB_NORMATIV(mod_Global.G_ConString)
        Try
            ' Deletion is by item ID alone; the other fields are not used.
            oDB.NORMATIVARTIKALS_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
