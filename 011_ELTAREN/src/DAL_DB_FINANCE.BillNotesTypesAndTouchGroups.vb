' Reads and writes internal bill notes, bill types, bill specifications and POS touch groups
' through stored procedures. Every method works on the shared Command in the same order: it clears
' Command, sets SQL to the procedure name, calls InitializeCommand, adds parameters, and then
' either executes the procedure or fills a new DataTable. Reads return that table to the caller.
' Writes return nothing. Any failure is rethrown as a plain Exception carrying the original
' message and inner exception.
Imports DRATATO

''' <summary>
''' Bill notes, bill types and specifications, and the POS touch groups: the DAL_DB_FINANCE methods
''' their callers use and no part of the class holds.
''' </summary>
Partial Public Class DAL_DB_FINANCE

    ''' <summary>Sets the bill's internal (not printed) note, BL_DESC_NO_PRINT.</summary>
    Public Sub FIN_BILLS_UpdateBiljeska(ByVal iBL_ID As Integer, ByVal sBiljeska As String)
        Try
            Command = Nothing
            SQL = "FIN_BILLS_UpdateBiljeska"
            InitializeCommand()
            AddParameter("@BL_ID", SqlDbType.Int, 15, iBL_ID)
            ' The note is sent with size 2000, the same size the line-item note uses in
            ' FIN_BILLARTICAL_UpdateBiljeska.
            AddParameter("@BL_DESC_NO_PRINT", SqlDbType.NVarChar, 2000, CheckString(sBiljeska))
            ' The procedure runs without reading any result, so the caller cannot tell whether a
            ' bill with this ID existed.
            ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>Sets a bill line's internal (not printed) note, BA_DESC_NO_PRINT.</summary>
    Public Sub FIN_BILLARTICAL_UpdateBiljeska(ByVal iBA_ID As Integer, ByVal sBiljeska As String)
        Try
            Command = Nothing
            SQL = "FIN_BILLARTICAL_UpdateBiljeska"
            InitializeCommand()
            AddParameter("@BA_ID", SqlDbType.Int, 15, iBA_ID)
            AddParameter("@BA_DESC_NO_PRINT", SqlDbType.NVarChar, 2000, CheckString(sBiljeska))
            ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>One POS touch group (AGT_*) with its business premises label (PP_OZNAKA).</summary>
    Public Function ARTIKALGRUPETOUCH_GetByID(ByVal iID As Integer) As DataTable
        Dim DT As New DataTable
        Try
            Command = Nothing
            SQL = "FIN_ARTIKALGRUPETOUCH_GetByID"
            InitializeCommand()
            AddParameter("@AGT_ID", SqlDbType.Int, 15, iID)
            ' The table is filled with whatever rows the procedure selects for this ID and is then
            ' returned by the caller's reference to DT.
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    ''' <summary>All POS touch groups in their order (the G_TOUCH_GRUPE cache).</summary>
    Public Function ARTIKALGRUPETOUCH_GetAll() As DataTable
        Dim DT As New DataTable
        Try
            Command = Nothing
            SQL = "FIN_ARTIKALGRUPETOUCH_GetAll"
            InitializeCommand()
            ' No parameter is added, so the result is whatever set the procedure returns in its
            ' own order.
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    ''' <summary>All bill types (the G_BILL_TYPES cache).</summary>
    Public Function BILL_TYPES_GetAll() As DataTable
        Dim DT As New DataTable
        Try
            Command = Nothing
            SQL = "FIN_BILLTYPES_GetAll"
            InitializeCommand()
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    ''' <summary>All bill specifications (the G_BILL_SPECIFICATIONS cache).</summary>
    Public Function BILLSPECIFICATIONS_GetAll() As DataTable
        Dim DT As New DataTable
        Try
            Command = Nothing
            ' Unlike the other procedure names in this file, this one has no FIN_ prefix.
            SQL = "BILLSPECIFICATIONS_GetAll"
            InitializeCommand()
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    ''' <summary>One bill specification with its payment device (NU_*), premises (PP_*) and tax (TAX_*).</summary>
    Public Function BILLSPECIFICATIONS_GetByID(ByVal iID As Integer) As DataTable
        Dim DT As New DataTable
        Try
            Command = Nothing
            SQL = "FIN_BILLSPECIFICATIONS_GetByID"
            InitializeCommand()
            AddParameter("@BS_ID", SqlDbType.Int, 15, iID)
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    ''' <summary>
    ''' Overwrites the bill specification with ID oImput.ID, using the values held on oImput. No
    ''' result is read back.
    ''' </summary>
    Public Sub BILLSPECIFICATIONS_Update(ByVal oImput As FIN_BillSpecification)
        Try
            Command = Nothing
            SQL = "FIN_BILLSPECIFICATIONS_Update"
            InitializeCommand()
            ' The ID is sent exactly as held, while the two foreign keys below pass through
            ' CheckInteger.
            AddParameter("@BS_ID", SqlDbType.Int, 15, oImput.ID)
            AddParameter("@BS_NAZIV", SqlDbType.NVarChar, 100, CheckString(oImput.NAZIV))
            AddParameter("@BS_ISPIS", SqlDbType.NVarChar, 200, CheckString(oImput.ISPIS))
            ' The five flags IS_URA, IS_IRA, IS_DEFAULT, IS_ACTIVE and CHECK_TAX_0 are each sent
            ' as a Bit.
            AddParameter("@BS_IS_URA", SqlDbType.Bit, 1, oImput.IS_URA)
            AddParameter("@BS_IS_IRA", SqlDbType.Bit, 1, oImput.IS_IRA)
            AddParameter("@BS_DEFAULT_DESCRIPTION", SqlDbType.NVarChar, 2000, CheckString(oImput.DEFAULT_DESCRIPTION))
            AddParameter("@BS_IS_DEFAULT", SqlDbType.Bit, 1, oImput.IS_DEFAULT)
            AddParameter("@BS_IS_ACTIVE", SqlDbType.Bit, 1, oImput.IS_ACTIVE)
            AddParameter("@BS_CHECK_TAX_0", SqlDbType.Bit, 1, oImput.CHECK_TAX_0)
            ' The payment device and tax references pass through CheckInteger before sending, the
            ' same as every other integer foreign key in this class.
            AddParameter("@BS_NU_ID", SqlDbType.Int, 15, CheckInteger(oImput.NU_ID))
            AddParameter("@BS_TAX_ID", SqlDbType.Int, 15, CheckInteger(oImput.BS_TAX_ID))
            ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
