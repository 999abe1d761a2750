' Runs named stored procedures, plus one pass-through of caller-supplied SQL text, and returns
' their results as DataTables or integers. Every method follows the same sequence against state
' inherited from DAL_Common: clear Command, set sql to the procedure name or text, call
' InitializeCommand, add parameters, then call FillDataTable, ExecuteStoredProcedure or
' ExecuteScalar. Command and sql are shared instance fields, so calls on one instance overwrite
' each other's command. Parameters go in only after InitializeCommand has built the command. Every
' failure is rethrown as a plain Exception.
Option Explicit On
Imports System.Data.SqlClient
Imports System.data
Public Class DAL_DB_FIX
	Inherits DAL_Common

#Region "Implementeation of IDisposable"
	''' <summary>
	''' Overloads hides the base Dispose by signature; it only forwards, so all releasing is done in
	''' DAL_Common.
	''' </summary>
	Public Overloads Sub Dispose()
		MyBase.Dispose()
	End Sub
	''' <summary>
	''' The connection string is handed to DAL_Common unchanged; nothing else happens here.
	''' </summary>
	Public Sub New(ByVal ConString As String)
		MyBase.New(ConString)
	End Sub
#End Region

#Region "Select commands"


	Public Function XXX_CREATE_DB(sNaziv As String) As Integer
		Try
			' Command is cleared before each call so the previous call's command and parameters
			' are not reused.
			Command = Nothing
			sql = "XXX_Create_DB"
			InitializeCommand()
			AddParameter("@NAZIV", SqlDbType.NVarChar, 50, sNaziv)
			' The integer that ExecuteStoredProcedure reports is returned as-is, with no check
			' here.
			XXX_CREATE_DB = ExecuteStoredProcedure()
		Catch ex As Exception
			' The new exception keeps ex.Message and ex.InnerException but not ex itself, so the
			' original exception type and its stack trace are not in the chain.
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	Public Function XXX_Get_All_DB() As DataTable
		Try
			XXX_Get_All_DB = New DataTable
			Command = Nothing
			sql = "XXX_Get_All_DB"
			InitializeCommand()
			' The table is created before the fill, so callers get an empty DataTable rather than
			' Nothing when no rows come back.
			FillDataTable(XXX_Get_All_DB)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	Public Function XXX_Get_BILL_SPORNI() As DataTable
		Try
			XXX_Get_BILL_SPORNI = New DataTable
			Command = Nothing
			sql = "XXX_Get_BILL_SPORNI"
			InitializeCommand()
			FillDataTable(XXX_Get_BILL_SPORNI)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function
	Public Function FIX_RACUN(iID As Int32, iTIP As Int32) As DataTable
		Try
			Command = Nothing
			FIX_RACUN = New DataTable
			sql = "XXX_FIX_RACUN"
			InitializeCommand()
			' Both integers are bound directly, without the CheckInteger pass the filter-based
			' methods use.
			AddParameter("@BL_ID", SqlDbType.Int, 15, iID)
			AddParameter("@TIP", SqlDbType.Int, 15, iTIP)
			FillDataTable(FIX_RACUN)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function
	Public Function EXECUTE_COMAND(sComand As String) As DataTable
		Try
			EXECUTE_COMAND = New DataTable
			Command = Nothing
			' The caller's text replaces the procedure name in sql, so it goes through the same
			' InitializeCommand path as every named procedure.
			sql = sComand
			InitializeCommand()
			FillDataTable(EXECUTE_COMAND)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function
	Public Function FIN_ARTICAL_PRICES(oFilter As BASE_FILTER) As DataTable
		Try
			Command = Nothing
			FIN_ARTICAL_PRICES = New DataTable
			sql = "FIN_ARTICAL_PRICES"
			InitializeCommand()
			' Filter fields pass through the inherited Check helpers before binding, and DateFrom
			' is sent as the document date.
			AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SKLADISTE_ID))
			AddParameter("@ARTIKAL_ID", SqlDbType.Int, 25, CheckInteger(oFilter.ARTIKL_ID))
			AddParameter("@DATE_DOCUMENT", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
			FillDataTable(FIN_ARTICAL_PRICES)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	Public Function FIN_ARTIKLI_GetAll() As DataTable
		Try
			Command = Nothing
			FIN_ARTIKLI_GetAll = New DataTable
			sql = "FIN_ARTIKLI_GetAll"
			InitializeCommand()
			FillDataTable(FIN_ARTIKLI_GetAll)
			' The explicit Return yields the same table that the assignment above already set as
			' the result.
			Return FIN_ARTIKLI_GetAll
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function
	Public Function APP_OFFSETS_SET() As DataTable
		Try
			Command = Nothing
			APP_OFFSETS_SET = New DataTable
			sql = "APP_OFFSETS_SET"
			InitializeCommand()
			FillDataTable(APP_OFFSETS_SET)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function
	Public Function MAT_SKLADISTE_GetAll() As DataTable
		Try
			Command = Nothing
			MAT_SKLADISTE_GetAll = New DataTable
			sql = "MAT_SKLADISTE_GetAll"
			InitializeCommand()
			FillDataTable(MAT_SKLADISTE_GetAll)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function
	Public Function RM_IVENTURA_Get_By_Filter(oFilter As BASE_FILTER) As DataTable
		Try
			RM_IVENTURA_Get_By_Filter = New DataTable
			sql = "RM_IVENTURA_Get_By_Filter"
			Command = Nothing
			InitializeCommand()
			AddParameter("@SKLADISTE_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SKLADISTE_ID))
			AddParameter("@DATE_START", SqlDbType.DateTime, 25, CheckDate(oFilter.DateFrom))
			AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(oFilter.DateTo))
			FillDataTable(RM_IVENTURA_Get_By_Filter)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function
	Public Function RM_IVENTURA_Get_PocetnoStanje(iID As Integer) As DataTable
		Try
			Command = Nothing
			RM_IVENTURA_Get_PocetnoStanje = New DataTable
			sql = "RM_IVENTURA_Get_PocetnoStanje"
			InitializeCommand()
			AddParameter("@ID", SqlDbType.Int, 25, CheckInteger(iID))
			FillDataTable(RM_IVENTURA_Get_PocetnoStanje)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function
	Public Function RM_IVENTURA_Recalculate(iID As Integer, newDate As Date) As Integer
		Try
			Command = Nothing
			sql = "RM_IVENTURA_Recalculate"
			InitializeCommand()
			' The timeout can only be set after InitializeCommand has assigned Command; 600
			' seconds allows ten minutes for the recalculation.
			Command.CommandTimeout = 600
			AddParameter("@ID", SqlDbType.Int, 25, iID)
			AddParameter("@DATE_INVENTURA", SqlDbType.DateTime, 25, CheckDate(newDate))
			' ExecuteScalar's result is converted implicitly to Integer because Option Strict is
			' not on. A value that cannot convert raises an exception, which the Catch rewraps.
			RM_IVENTURA_Recalculate = ExecuteScalar()
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	Public Function FIX_RECALCULATE_TO_EUR() As DataTable
		Try
			Command = Nothing
			FIX_RECALCULATE_TO_EUR = New DataTable
			sql = "FIX_RECALCULATE_TO_EUR"
			InitializeCommand()
			' This call has the same ten-minute timeout, again set after InitializeCommand.
			Command.CommandTimeout = 600
			FillDataTable(FIX_RECALCULATE_TO_EUR)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function
	Public Function TRANSFER_AVANSI_LIST(datEND As Date) As DataTable
		Try
			Command = Nothing
			TRANSFER_AVANSI_LIST = New DataTable
			sql = "TRANSFER_AVANSI_LIST"
			InitializeCommand()
			AddParameter("@DATE_END", SqlDbType.DateTime, 25, CheckDate(datEND))
			FillDataTable(TRANSFER_AVANSI_LIST)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function
	Public Function FIX_GET_DB_YEAR_PERIOD() As DataTable
		Try
			Command = Nothing
			FIX_GET_DB_YEAR_PERIOD = New DataTable
			sql = "FIX_GET_DB_YEAR_PERIOD"
			InitializeCommand()
			FillDataTable(FIX_GET_DB_YEAR_PERIOD)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function
	Public Function TRANSFER_AVANS(iID As Integer, sDB_Vame As String) As DataTable
		Try
			Command = Nothing
			TRANSFER_AVANS = New DataTable
			sql = "TRANSFER_AVANS"
			InitializeCommand()
			AddParameter("@BL_ID", SqlDbType.Int, 25, CheckInteger(iID))
			' The database name is bound as VarChar of length 50 after CheckString.
			AddParameter("@DATABASE_NAME", SqlDbType.VarChar, 50, CheckString(sDB_Vame))
			FillDataTable(TRANSFER_AVANS)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

#End Region

End Class
