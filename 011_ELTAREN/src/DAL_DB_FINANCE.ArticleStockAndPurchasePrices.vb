Imports DRATATO

''' <summary>
''' DAL_DB_FINANCE members that frm_BASE_DB_Get and the margin reports call: article lists with stock
''' and reservations, articles by filter, purchase prices at a date (by document or by recipe), and the
''' fiscal settings a printout needs.
''' </summary>
Partial Public Class DAL_DB_FINANCE

    ''' <summary>Every article with its stock, reserved and free quantity over all warehouses.</summary>
    Public Function FIN_ARTIKLI_STANJE_REZERVACIJA_GetALL() As DataTable
        Dim DT As New DataTable
        Try
            Command = Nothing
            SQL = "FIN_ARTIKLI_STANJE_REZERVACIJA_GetALL"
            InitializeCommand()
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    ''' <summary>The active articles with their free quantity, as a web shop reads them.</summary>
    Public Function FIN_ARTIKLI_STANJE_REZERVACIJA_GeForWEB() As DataTable
        Dim DT As New DataTable
        Try
            Command = Nothing
            SQL = "FIN_ARTIKLI_STANJE_REZERVACIJA_GeForWEB"
            InitializeCommand()
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    ''' <summary>Articles of the filter: group, main group, code and text (zero / empty means any).</summary>
    Public Function ARTIKLI_GetByFilter(ByVal oFilter As BASE_FILTER) As DataTable
        Dim DT As New DataTable
        Try
            Command = Nothing
            SQL = "ARTIKLI_GetByFilter"
            InitializeCommand()
            AddParameter("@GROUP_ID", SqlDbType.Int, 10, CheckInteger(oFilter.GROUP_ID))
            AddParameter("@GROUP_MAIN_ID", SqlDbType.Int, 10, CheckInteger(oFilter.GROUP_MAIN_ID))
            AddParameter("@SIFRA", SqlDbType.NVarChar, 50, CheckString(oFilter.SIFRA))
            AddParameter("@ARTIKL_ID", SqlDbType.Int, 10, CheckInteger(oFilter.ARTIKL_ID))
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    ''' <summary>The company's fiscal data printed on a bill (OIB, business premises, device).</summary>
    Public Function GetFiskalSettingsForPrint() As DataTable
        Dim DT As New DataTable
        Try
            Command = Nothing
            SQL = "FIN_GetFiskalSettingsForPrint"
            InitializeCommand()
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    ''' <summary>
    ''' Purchase price (PRICE_NABAVA) of the article in the warehouse on DateFrom: the last receipt
    ''' up to that day. Only the warehouse, the article and DateFrom are sent.
    ''' </summary>
    Public Function FIN_ARTICAL_PRICES(ByVal oFilter As BASE_FILTER) As DataTable
        Dim DT As New DataTable
        Try
            Command = Nothing
            SQL = "FIN_ARTICAL_PRICES"
            InitializeCommand()
            AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SKLADISTE_ID))
            AddParameter("@ARTIKAL_ID", SqlDbType.Int, 25, CheckInteger(oFilter.ARTIKL_ID))
            AddParameter("@DATE_DOCUMENT", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    ''' <summary>
    ''' Purchase price (PRICE_NABAVA) of one unit made by the recipe NORMATIV_ID: its materials at their
    ''' last receipt price in the warehouse up to DateTo.
    ''' </summary>
    Public Function FIN_ARTICAL_PRICE_BY_NORMATIV(ByVal oFilter As BASE_FILTER) As DataTable
        Dim DT As New DataTable
        Try
            Command = Nothing
            SQL = "FIN_ARTICAL_PRICE_BY_NORMATIV"
            InitializeCommand()
            AddParameter("@NORMATIV_ID", SqlDbType.Int, 25, CheckInteger(oFilter.NORMATIV_ID))
            AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SKLADISTE_ID))
            AddParameter("@DATE_DOCUMENT", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    ''' <summary>
    ''' Changes the retail price (MPC) of every active article of the group by dPercent (e.g. 10 raises
    ''' by 10 %, -5 lowers by 5 %), rounded to iDecimals; returns the number of articles changed.
    ''' </summary>
    Public Function FIN_ARTIKLI_GROUP_MPC_CHANGE(ByVal iGroupID As Integer, ByVal dPercent As Double, ByVal iDecimals As Integer, ByVal iUserID As Integer) As Integer
        Try
            Command = Nothing
            SQL = "FIN_ARTIKLI_GROUP_MPC_CHANGE"
            InitializeCommand()
            AddParameter("@AG_ID", SqlDbType.Int, 10, iGroupID)
            AddParameter("@PERCENT", SqlDbType.Decimal, 18, dPercent)
            AddParameter("@DECIMALS", SqlDbType.Int, 10, iDecimals)
            AddParameter("@USER_ID", SqlDbType.Int, 10, iUserID)
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
