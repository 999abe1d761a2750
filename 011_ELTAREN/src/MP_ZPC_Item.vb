' Represents one MP_PROMJENE_CIJENA item and writes it through a new DAL_DB_Maloprodaja per call.
' It can be built from a DataRow, taking the header ID from the caller, or from an UltraGridRow,
' taking it from the row's PCS_PCZ_ID. The header insert and update in DAL_DB_Maloprodaja build
' items from dtImput rows and choose Insert, Update or Delete from ID and DELETED.
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid
Public Class MP_ZPC_Item
    Public ID As Integer
    Public ZAGLAVLJE_ID As Integer
    Public ART_ID As Integer
    Public CIJENA_OLD As Double
    Public CIJENA_NEW As Double
    Public TAX_ID As Integer
    Public STANJE_NA_ZALIHI As Double
    Public TAX_ID_NEW As Integer
    Public SDS_ID As Integer
    Public ART_NAZIV As String
    Public ART_SIFRA As String
    Public ART_MJERA As String
    Public UPDATE_PRICE As Boolean
    ''' <summary>
    ''' DELETED marks a row for removal; with ID 0 or less the header methods skip it instead of
    ''' deleting.
    ''' </summary>
    Public DELETED As Boolean
    Public PDV_OLD As Double
    Public PDV_NEW As Double

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Neither constructor sets SDS_ID, ART_MJERA, PDV_OLD or PDV_NEW, so these stay at default
    ''' values such as 0 and Nothing unless set afterwards; SDS_ID is still sent to the database as
    ''' it stands.
    ''' </summary>
    Public Sub New(ByVal oRow As DataRow, ZAGLAVLJE_ID As Integer)
        Try
            Me.ART_ID = mod_Global.GetValue(oRow, "PCS_ART_ID")
            Me.ART_NAZIV = mod_Global.GetValue(oRow, "ART_NAZIV")
            Me.ART_SIFRA = mod_Global.GetValue(oRow, "ART_SIFRA")
            Me.ID = mod_Global.GetValue(oRow, "PCS_ID")
            Me.ZAGLAVLJE_ID = ZAGLAVLJE_ID
            Me.CIJENA_OLD = mod_Global.GetValue(oRow, "PCS_CIJENA_OLD")
            Me.CIJENA_NEW = mod_Global.GetValue(oRow, "PCS_CIJENA_NEW")
            Me.STANJE_NA_ZALIHI = mod_Global.GetValue(oRow, "PCS_STANJE_NA_ZALIHI")

            Me.TAX_ID_NEW = mod_Global.GetValue(oRow, "PCS_TAX_ID_NEW")
            Me.TAX_ID = mod_Global.GetValue(oRow, "PCS_TAX_ID")
            ' The UPDATE_PRICE field comes from a column named CHANGE_PRICE, not a PCS_ column.
            Me.UPDATE_PRICE = mod_Global.GetValue(oRow, "CHANGE_PRICE")
            Me.DELETED = mod_Global.GetValue(oRow, "DELETED")

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub New(ByVal oRow As UltraGridRow, ZAGLAVLJE_ID As Integer)
        Try
            Me.ART_ID = mod_Global.GetValue(oRow, "PCS_ART_ID")
            Me.ART_NAZIV = mod_Global.GetValue(oRow, "ART_NAZIV")
            Me.ART_SIFRA = mod_Global.GetValue(oRow, "ART_SIFRA")
            Me.ID = mod_Global.GetValue(oRow, "PCS_ID")
            Me.ZAGLAVLJE_ID = mod_Global.GetValue(oRow, "PCS_PCZ_ID")
            Me.CIJENA_OLD = mod_Global.GetValue(oRow, "PCS_CIJENA_OLD")
            Me.CIJENA_NEW = mod_Global.GetValue(oRow, "PCS_CIJENA_NEW")
            Me.STANJE_NA_ZALIHI = mod_Global.GetValue(oRow, "PCS_STANJE_NA_ZALIHI")

            Me.TAX_ID_NEW = mod_Global.GetValue(oRow, "PCS_TAX_ID_NEW")
            Me.TAX_ID = mod_Global.GetValue(oRow, "PCS_TAX_ID")
            Me.UPDATE_PRICE = mod_Global.GetValue(oRow, "CHANGE_PRICE")
            Me.DELETED = mod_Global.GetValue(oRow, "DELETED")

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Insert()
        Dim PRDB As DAL_DB_Maloprodaja = New DAL_DB_Maloprodaja(G_ConString)
        Try

            ' Storing the returned ID lets later Update or Delete calls on this same object target
            ' the new row.
            Me.ID = PRDB.PROMJENE_CIJENA_STAVKA_Insert(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Update()
        Dim PRDB As DAL_DB_Maloprodaja = New DAL_DB_Maloprodaja(G_ConString)
        Try
            PRDB.PROMJENE_CIJENA_STAVKA_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub Delete()
        Dim PRDB As DAL_DB_Maloprodaja = New DAL_DB_Maloprodaja(G_ConString)
        Try

            PRDB.PROMJENE_CIJENA_STAVKA_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
