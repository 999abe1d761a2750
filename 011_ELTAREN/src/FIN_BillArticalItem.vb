Imports DRATATO

''' <summary>
''' One bill line, read from a row of the bill form's item table (columns ID, ARTIKAL_ID, OPIS,
''' DESCRIPTION_ADDITIONAL, GROUP_ID, QUANTITY, PRICE, RABAT, PDV_ID, ORDER, RED, JED_MJERE, MPC,
''' MPC_RABAT, ART_PN, PP_MARZA_NABAVNA_CIJENA, DELETED) for the bill it belongs to.
''' </summary>
Public Class FIN_BillArticalItem

    Public ID As Integer
    Public BILL_ID As Integer
    Public ArticleID As Integer
    Public ARTIKAL_OPIS As String = ""
    Public ARTIKAL_OPIS2 As String = ""
    Public FAZA_ID As Integer
    Public COUNT As Double
    Public PRICE As Double
    Public DISCOUNT As Double
    Public TAXES_ID As Integer
    Public ORDER As Integer
    Public REDNI_BROJ As String = ""
    Public ARTIKAL_MJERA As String = ""
    Public MPC As Double
    Public MPC_WITH_DISCOUNT As Double
    Public POVRATNA_NAKNADA_JED As Double
    Public BA_PP_MARZA_NABAVNA_CIJENA As Double
    ''' <summary>The line's wholesale amount: quantity x price less the discount.</summary>
    Public BA_STAVKA_VP As Double
    Public DELETED As Boolean

    ''' <summary>The bill id comes from the argument, not from the row.</summary>
    Public Sub New(ByVal oRow As DataRow, ByVal iBillID As Integer)
        BILL_ID = iBillID
        If oRow Is Nothing Then Exit Sub
        ID = CInt(GetValue(oRow, "ID"))
        ArticleID = CInt(GetValue(oRow, "ARTIKAL_ID"))
        ARTIKAL_OPIS = GetStringValue(oRow, "OPIS")
        ARTIKAL_OPIS2 = GetStringValue(oRow, "DESCRIPTION_ADDITIONAL")
        FAZA_ID = CInt(GetValue(oRow, "GROUP_ID"))
        COUNT = CDbl(GetValue(oRow, "QUANTITY"))
        PRICE = CDbl(GetValue(oRow, "PRICE"))
        DISCOUNT = CDbl(GetValue(oRow, "RABAT"))
        TAXES_ID = CInt(GetValue(oRow, "PDV_ID"))
        ORDER = CInt(GetValue(oRow, "ORDER"))
        REDNI_BROJ = GetStringValue(oRow, "RED")
        ARTIKAL_MJERA = GetStringValue(oRow, "JED_MJERE")
        MPC = CDbl(GetValue(oRow, "MPC"))
        MPC_WITH_DISCOUNT = CDbl(GetValue(oRow, "MPC_RABAT"))
        POVRATNA_NAKNADA_JED = CDbl(GetValue(oRow, "ART_PN"))
        BA_PP_MARZA_NABAVNA_CIJENA = CDbl(GetValue(oRow, "PP_MARZA_NABAVNA_CIJENA"))
        BA_STAVKA_VP = COUNT * PRICE * (1 - DISCOUNT / 100)
        DELETED = CBool(GetValue(oRow, "DELETED"))
    End Sub

    ''' <summary>ID is replaced by the id the insert returns.</summary>
    Public Sub Insert()
        Dim oFin As New DAL_DB_FINANCE(G_ConString)
        Try
            Me.ID = oFin.BILLARTICAL_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            oFin.Dispose()
        End Try
    End Sub

    Public Sub Update()
        Dim oFin As New DAL_DB_FINANCE(G_ConString)
        Try
            oFin.BILLARTICAL_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            oFin.Dispose()
        End Try
    End Sub

    Public Sub Delete()
        Dim oFin As New DAL_DB_FINANCE(G_ConString)
        Try
            oFin.BILLARTICAL_Delete(Me.ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            oFin.Dispose()
        End Try
    End Sub

End Class
