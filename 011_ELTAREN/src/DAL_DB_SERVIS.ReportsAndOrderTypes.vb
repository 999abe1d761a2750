' Wraps stored procedures for service orders: report queries that return a DataTable or DataSet,
' and create, read, update and delete calls for order types, statuses, RADNJE entries and
' TEHNOLOGIJA_GRUPE entries. Every method runs the same sequence on the class's shared Command and
' SQL members: clear Command, put the procedure name in SQL, call InitializeCommand, add
' parameters, then fill or execute. Each call rewrites that shared state, so calls on one instance
' must not overlap. Every lookup fills a new table except the status list, which is also kept in
' G_SER_STATUSES. Any failure is rethrown as a plain Exception.
Imports DRATATO
Partial Public Class DAL_DB_SERVIS
	Inherits DAL_Common
#Region "Servisne operacije"
	''' <summary>
	''' Report query filtered by article, date range, supplier company, the ARTIKL_IS_KOMISIJA flag
	''' and INDEX, returning the procedure's single result set as a new DataTable.
	''' </summary>
	Public Function SER_IZV_Artikli_GetBy_FILTER(oFilter As BASE_FILTER) As DataTable
		Try
			' Clearing Command first means no command object left on this instance by an earlier
			' call is reused for this procedure.
			Command = Nothing
			Dim Result As New DataTable
			SQL = "SER_IZV_Artikli_GetBy_FILTER"
			InitializeCommand()
			' InitializeCommand must leave Command set, or this line throws. 600 seconds gives
			' long reports ten minutes before the command times out.
			Command.CommandTimeout = 600
			' IDs, dates and GUIDs from the filter pass through the Check helpers before binding.
			' ARTIKL_IS_KOMISIJA and INDEX are bound as they are, so whatever those fields hold
			' reaches the procedure unchanged.
			AddParameter("@ART_ID", SqlDbType.Int, 50, CheckInteger(oFilter.ARTIKL_ID))
			AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
			AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
			AddParameter("@COMPANY_DOBAVLJAC_ID", SqlDbType.Int, 50, CheckInteger(oFilter.CompanyID_DOBAVLJAC))
			AddParameter("@ARTIKL_IS_KOMISIJA", SqlDbType.Int, 50, oFilter.ARTIKL_IS_KOMISIJA)
			AddParameter("@INDEX", SqlDbType.Int, 50, oFilter.INDEX)
			FillDataTable(Result)
			Return Result
		Catch ex As Exception
			' The new exception keeps ex's message and ex's inner exception but not ex itself, so
			' its type and stack trace are lost. Callers catching SqlException or another specific
			' type will not match and must catch Exception. Every method in this class rethrows
			' this way.
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	Public Function SERVISNINALOZI_IZV_RANG_LISTA_KUPACA(oFilter As BASE_FILTER) As DataTable
		Try
			Command = Nothing
			Dim Result As New DataTable
			SQL = "SRV_IZV_RANG_LISTA_KUPACA"
			InitializeCommand()
			Command.CommandTimeout = 600
			AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.ContactID))
			AddParameter("@COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oFilter.CompanyID))
			AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
			AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
			AddParameter("@YEAR", SqlDbType.Int, 50, CheckInteger(oFilter.YEAR))
			AddParameter("@INDEX", SqlDbType.Int, 50, oFilter.INDEX)
			AddParameter("@STATUS_ID", SqlDbType.Int, 50, CheckInteger(oFilter.STATUS_ID))
			AddParameter("@VRSTA_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VRSTA_ID))
			AddParameter("@USR_ID", SqlDbType.Int, 50, CheckInteger(oFilter.KorisnikID))
			AddParameter("@VOZILO_ID", SqlDbType.Int, 50, CheckInteger(oFilter.VoziloID))
			' USE_BILLS_WITHOUT_SN is bound as Bit directly, without a Check helper, like INDEX
			' above it.
			AddParameter("@USE_BILLS_WITHOUT_SN", SqlDbType.Bit, 50, oFilter.USE_BILLS_WITHOUT_SN)
			FillDataTable(Result)
			Return Result
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	''' <summary>
	''' Sets no CommandTimeout, so it runs with whatever timeout InitializeCommand leaves. Only
	''' SERVISNI_NALOG_ID is read from the filter.
	''' </summary>
	Public Function SRV_MATERIALS_BY_NORMATIVS_GetBy_SN_ID(oFilter As BASE_FILTER) As DataTable
		Try
			Dim Result As New DataTable
			SQL = "SRV_MATERIALS_BY_NORMATIVS_GetBy_SN_ID"
			' Here SQL is assigned before Command is cleared, the reverse of the other methods.
			' That is harmless because both still happen before InitializeCommand.
			Command = Nothing
			InitializeCommand()
			AddParameter("@SN_ID", SqlDbType.Int, 25, CheckInteger(oFilter.SERVISNI_NALOG_ID))
			FillDataTable(Result)
			Return Result
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	''' <summary>
	''' Returns a DataSet rather than a DataTable. DATE_INDEX and INDEX are bound raw, while the ID,
	''' GUID and date fields pass through the Check helpers.
	''' </summary>
	Public Function SRV_REKAPITULACIJA_NALOGA_GetByFilter(oFilter As BASE_FILTER) As DataSet
		Try
			Command = Nothing
			Dim DS As New DataSet
			SQL = "SRV_REKAPITULACIJA_NALOGA_GetByFilter"
			InitializeCommand()
			Command.CommandTimeout = 600
			AddParameter("@SN_ID", SqlDbType.Int, 15, CheckInteger(oFilter.SERVISNI_NALOG_ID))
			AddParameter("@STROJ_ID", SqlDbType.Int, 15, CheckInteger(oFilter.STROJ_ID))
			AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
			AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
			AddParameter("@TIP_ID", SqlDbType.Int, 15, CheckInteger(oFilter.TIP_ID))
			AddParameter("@INDEX", SqlDbType.Int, 50, oFilter.INDEX)
			AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 50, CheckGUID(oFilter.ContactID))
			AddParameter("@COMPANY_ID", SqlDbType.Int, 50, CheckInteger(oFilter.CompanyID))
			AddParameter("@DATE_INDEX", SqlDbType.Int, 50, oFilter.DATE_INDEX)
			AddParameter("@SO_ID", SqlDbType.Int, 15, CheckInteger(oFilter.SO_ID))
			' The name RN is handed to FillDataSet together with the DataSet. The closing
			' recapitulation method below uses the same name.
			FillDataSet(DS, "RN")
			Return DS
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	''' <summary>
	''' Despite the FILTER suffix, the procedure receives only the service order ID, and all other
	''' filter fields are ignored.
	''' </summary>
	Public Function SER_Artikli_SKLADISTE_FILTER(oFilter As BASE_FILTER) As System.Data.DataTable
		Try
			Command = Nothing
			Dim Result As New DataTable
			SQL = "SER_Artikli_SKLADISTE_FILTER"
			InitializeCommand()
			Command.CommandTimeout = 600
			AddParameter("@SN_ID", SqlDbType.Int, 15, CheckInteger(oFilter.SERVISNI_NALOG_ID))
			FillDataTable(Result)
			Return Result
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	Public Function SER_CHECK_PROIZ_NALOG(oFilter As BASE_FILTER) As System.Data.DataTable
		Try
			Command = Nothing
			Dim Result As New DataTable
			SQL = "SER_CHECK_PROIZ_NALOG"
			InitializeCommand()
			Command.CommandTimeout = 600
			AddParameter("@SN_ID", SqlDbType.Int, 15, CheckInteger(oFilter.SERVISNI_NALOG_ID))
			' The filter's SKLADISTE_ID is sent as @SKL_PROIZVODNJA_PROLAZNO, so callers must put
			' that specific warehouse in SKLADISTE_ID.
			AddParameter("@SKL_PROIZVODNJA_PROLAZNO", SqlDbType.Int, 15, CheckInteger(oFilter.SKLADISTE_ID))
			FillDataTable(Result)
			Return Result
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	''' <summary>
	''' Single-order counterpart of the recapitulation GetByFilter method. It sends only SN_ID and
	''' STROJ_ID and returns a DataTable instead of a DataSet.
	''' </summary>
	Public Function SRV_REKAPITULACIJA_NALOGA_GetByID(oFilter As BASE_FILTER) As DataTable
		Try
			Command = Nothing
			Dim DT As New DataTable
			SQL = "SRV_REKAPITULACIJA_NALOGA_GetByID"
			InitializeCommand()
			Command.CommandTimeout = 600
			AddParameter("@SN_ID", SqlDbType.Int, 15, CheckInteger(oFilter.SERVISNI_NALOG_ID))
			AddParameter("@STROJ_ID", SqlDbType.Int, 15, CheckInteger(oFilter.STROJ_ID))
			FillDataTable(DT)
			Return DT
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	Public Function SRV_REKAPITULACIJA_ZATVARANJA_NALOGA_GetByFilter(oFilter As BASE_FILTER) As DataSet
		Try
			Command = Nothing
			Dim DS As New DataSet
			' The procedure name carries an IZV_ segment that the method name lacks. Only the date
			' range is sent.
			SQL = "SRV_IZV_REKAPITULACIJA_ZATVARANJA_NALOGA_GetByFilter"
			InitializeCommand()
			Command.CommandTimeout = 600
			AddParameter("@DATE_START", SqlDbType.DateTime, 50, CheckDate(oFilter.DateFrom))
			AddParameter("@DATE_END", SqlDbType.DateTime, 50, CheckDate(oFilter.DateTo))
			FillDataSet(DS, "RN")
			Return DS
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	Public Function SERVISNI_NALOZG_RASPOLOZIVOST_ARTIKALA(oFilter As BASE_FILTER) As DataTable
		Try
			Command = Nothing
			Dim Result As New DataTable
			' Procedure name and method name differ here too. The single parameter is the service
			' order ID.
			SQL = "SRV_RASPOLOZIVOST_ARTIKALA"
			InitializeCommand()
			Command.CommandTimeout = 600
			AddParameter("@SN_ID", SqlDbType.Int, 50, CheckInteger(oFilter.SERVISNI_NALOG_ID))
			FillDataTable(Result)
			Return Result
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function
#End Region
#Region "Vrste servisnih naloga"
	''' <summary>
	''' Takes no parameters and builds a new table per call, so nothing is cached, unlike the status
	''' list.
	''' </summary>
	Public Function SERVISNINALOZI_VRSTA_GetAll() As DataTable
		Try
			Dim Result As New DataTable
			SQL = "SRV_SERVISNINALOZI_VRSTA_GetAll"
			Command = Nothing
			InitializeCommand()
			FillDataTable(Result)
			Return Result
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	''' <summary>
	''' Returns the value from ExecuteScalar, while the matching Update returns
	''' ExecuteStoredProcedure. Callers should not assume both methods return the same kind of
	''' number.
	''' </summary>
	Public Function SERVISNINALOZI_VRSTA_Insert(oVrsta As SER_Vrsta) As Integer
		Try
			Command = Nothing
			SQL = "SRV_SERVISNINALOZI_VRSTA_Insert"
			InitializeCommand()
			AddParameter("@SNV_NAME", SqlDbType.NVarChar, 50, oVrsta.NAZIV)
			' The three warehouse IDs, MT_ID and PROF_CEN_ID all go through CheckInteger, while
			' NAZIV is bound as NVarChar with size 50.
			AddParameter("@SNV_SKLAD_ID_GOTOVI_PROIZVODI", SqlDbType.Int, 50, CheckInteger(oVrsta.SKLAD_ID_GOTOVI_PROIZVODI))
			AddParameter("@SNV_SKLAD_ID_REPRO_MATERIAL", SqlDbType.Int, 50, CheckInteger(oVrsta.SKLAD_ID_REPRO_MATERIAL))
			AddParameter("@SNV_SKLAD_ID_TRANZIT_PROIZVODNJA", SqlDbType.Int, 50, CheckInteger(oVrsta.SKLAD_ID_TRANZIT_PROIZVODNJA))
			AddParameter("@SNV_MT_ID", SqlDbType.Int, 50, CheckInteger(oVrsta.MT_ID))
			AddParameter("@SNV_PROF_CEN_ID", SqlDbType.Int, 50, CheckInteger(oVrsta.PROF_CEN_ID))
			Return ExecuteScalar()
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	Public Function SERVISNINALOZI_VRSTA_Update(oVrsta As SER_Vrsta) As Integer
		Try
			Command = Nothing
			SQL = "SRV_SERVISNINALOZI_VRSTA_Update"
			InitializeCommand()
			AddParameter("@SNV_NAME", SqlDbType.NVarChar, 50, oVrsta.NAZIV)
			AddParameter("@SNV_ID", SqlDbType.Int, 50, CheckInteger(oVrsta.ID))
			AddParameter("@SNV_SKLAD_ID_GOTOVI_PROIZVODI", SqlDbType.Int, 50, CheckInteger(oVrsta.SKLAD_ID_GOTOVI_PROIZVODI))
			AddParameter("@SNV_SKLAD_ID_REPRO_MATERIAL", SqlDbType.Int, 50, CheckInteger(oVrsta.SKLAD_ID_REPRO_MATERIAL))
			AddParameter("@SNV_SKLAD_ID_TRANZIT_PROIZVODNJA", SqlDbType.Int, 50, CheckInteger(oVrsta.SKLAD_ID_TRANZIT_PROIZVODNJA))
			AddParameter("@SNV_MT_ID", SqlDbType.Int, 50, CheckInteger(oVrsta.MT_ID))
			AddParameter("@SNV_PROF_CEN_ID", SqlDbType.Int, 50, CheckInteger(oVrsta.PROF_CEN_ID))
			Return ExecuteStoredProcedure()
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	Public Function SERVISNINALOZI_VRSTA_GetByID(ByVal iID As Integer) As DataTable
		Try
			Command = Nothing
			Dim Result As New DataTable
			SQL = "SRV_SERVISNINALOZI_VRSTA_GetByID"
			InitializeCommand()
			' The caller's integer is bound directly, without the CheckInteger call that Update
			' applies to the ID.
			AddParameter("@SNV_ID", SqlDbType.Int, 15, iID)
			FillDataTable(Result)
			Return Result
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	''' <summary>
	''' Like Insert, this returns ExecuteScalar's value rather than ExecuteStoredProcedure's.
	''' </summary>
	Public Function SERVISNINALOZI_VRSTA_Delete(ByVal iID As Integer) As Integer
		Try
			Command = Nothing
			SQL = "SRV_SERVISNINALOZI_VRSTA_Delete"
			InitializeCommand()
			AddParameter("@SNV_ID", SqlDbType.Int, 15, iID)
			Return ExecuteScalar()
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function
#End Region
#Region "Statusi servisnih naloga"
	Public Function SERVISNINALOZI_STATUS_GetAll() As DataTable
		Try
			' Replaces the shared G_SER_STATUSES with a new table before filling, and returns that
			' same instance. Changes a caller makes to the returned table therefore show up in the
			' shared list. If the fill throws, G_SER_STATUSES is left as the new, incomplete table
			' rather than the previous one.
			G_SER_STATUSES = New DataTable
			SQL = "SRV_SERVISNINALOZI_STATUS_GetAll"
			Command = Nothing
			InitializeCommand()
			FillDataTable(G_SER_STATUSES)
			Return G_SER_STATUSES
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	''' <summary>
	''' The flags are bound as Bit, DURATION as Decimal and COLOR as Int, all without Check helpers.
	''' Neither this method, Update nor Delete touches G_SER_STATUSES, so the shared list stays
	''' stale until SERVISNINALOZI_STATUS_GetAll runs again.
	''' </summary>
	Public Function SERVISNINALOZI_STATUS_Insert(oStatus As SER_Status) As Integer
		Try
			Command = Nothing
			SQL = "SRV_SERVISNINALOZI_STATUS_Insert"
			InitializeCommand()
			AddParameter("@SNS_NAME", SqlDbType.NVarChar, 50, oStatus.NAZIV)
			AddParameter("@SNS_IS_FINAL", SqlDbType.Bit, 50, oStatus.IS_FINAL)
			AddParameter("@SNS_DURATION", SqlDbType.Decimal, 50, oStatus.DURATION)
			AddParameter("@SNS_IS_TEMPORARY_INACTIVE", SqlDbType.Bit, 50, oStatus.IS_TEMPORARY_INACTIVE)
			AddParameter("@SNS_IS_OPERACIJA_STATUS", SqlDbType.Bit, 50, oStatus.IS_OPERACIJA_STATUS)
			AddParameter("@SNS_IS_ACTIVE", SqlDbType.Bit, 50, oStatus.IS_ACTIVE)
			AddParameter("@SNS_COLOR", SqlDbType.Int, 50, oStatus.COLOR)
			Return ExecuteScalar()
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function
	Public Function SERVISNINALOZI_STATUS_Update(oStatus As SER_Status) As Integer
		Try
			Command = Nothing
			SQL = "SRV_SERVISNINALOZI_STATUS_Update"
			InitializeCommand()
			AddParameter("@SNS_NAME", SqlDbType.NVarChar, 50, oStatus.NAZIV)
			AddParameter("@SNS_ID", SqlDbType.Int, 50, CheckInteger(oStatus.ID))
			AddParameter("@SNS_IS_FINAL", SqlDbType.Bit, 50, oStatus.IS_FINAL)
			AddParameter("@SNS_DURATION", SqlDbType.Decimal, 50, oStatus.DURATION)
			AddParameter("@SNS_IS_TEMPORARY_INACTIVE", SqlDbType.Bit, 50, oStatus.IS_TEMPORARY_INACTIVE)
			AddParameter("@SNS_IS_OPERACIJA_STATUS", SqlDbType.Bit, 50, oStatus.IS_OPERACIJA_STATUS)
			AddParameter("@SNS_IS_ACTIVE", SqlDbType.Bit, 50, oStatus.IS_ACTIVE)
			AddParameter("@SNS_COLOR", SqlDbType.Int, 50, oStatus.COLOR)
			Return ExecuteStoredProcedure()
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function
	Public Function SERVISNINALOZI_STATUS_GetByID(ByVal iID As Integer) As DataTable
		Try
			Command = Nothing
			Dim Result As New DataTable
			SQL = "SRV_SERVISNINALOZI_STATUS_GetByID"
			InitializeCommand()
			AddParameter("@SNS_ID", SqlDbType.Int, 15, iID)
			FillDataTable(Result)
			Return Result
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	''' <summary>
	''' Returns ExecuteScalar's value, the same as the other Delete methods here.
	''' </summary>
	Public Function SERVISNINALOZI_STATUS_Delete(ByVal iID As Integer) As Integer
		Try
			Command = Nothing
			SQL = "SRV_SERVISNINALOZI_STATUS_Delete"
			InitializeCommand()
			AddParameter("@SNS_ID", SqlDbType.Int, 15, iID)
			Return ExecuteScalar()
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	''' <summary>
	''' Fetches the RADNJE list into a new table on each call. There is no shared copy.
	''' </summary>
	Public Function SERVISNINALOZI_RADNJE_GetAll() As DataTable
		Try
			Dim Result As New DataTable
			SQL = "SRV_SERVISNINALOZI_RADNJE_GetAll"
			Command = Nothing
			InitializeCommand()
			FillDataTable(Result)
			Return Result
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	''' <summary>
	''' IS_RADNJA is bound as Bit and DURATION as Decimal, directly from the item. The result comes
	''' from ExecuteScalar.
	''' </summary>
	Public Function SERVISNINALOZI_RADNJE_Insert(oItem As SER_RadnjaTitle) As Integer
		Try
			Command = Nothing
			SQL = "SRV_SERVISNINALOZI_RADNJE_Insert"
			InitializeCommand()
			AddParameter("@SNR_NAME", SqlDbType.NVarChar, 50, oItem.NAZIV)
			AddParameter("@SNR_IS_RADNJA", SqlDbType.Bit, 50, oItem.IS_RADNJA)
			AddParameter("@SNR_DURATION", SqlDbType.Decimal, 50, oItem.DURATION)
			Return ExecuteScalar()
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function
	Public Function SERVISNINALOZI_RADNJE_Update(oItem As SER_RadnjaTitle) As Integer
		Try
			Command = Nothing
			SQL = "SRV_SERVISNINALOZI_RADNJE_Update"
			InitializeCommand()
			AddParameter("@SNR_NAME", SqlDbType.NVarChar, 50, oItem.NAZIV)
			AddParameter("@SNR_ID", SqlDbType.Int, 50, CheckInteger(oItem.ID))
			AddParameter("@SNR_IS_RADNJA", SqlDbType.Bit, 50, oItem.IS_RADNJA)
			AddParameter("@SNR_DURATION", SqlDbType.Decimal, 50, oItem.DURATION)
			Return ExecuteStoredProcedure()
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function
	Public Function SERVISNINALOZI_RADNJE_GetByID(ByVal iID As Integer) As DataTable
		Try
			Command = Nothing
			Dim Result As New DataTable
			SQL = "SRV_SERVISNINALOZI_RADNJE_GetByID"
			InitializeCommand()
			AddParameter("@SNR_ID", SqlDbType.Int, 15, iID)
			FillDataTable(Result)
			Return Result
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function

	Public Function SERVISNINALOZI_RADNJE_Delete(ByVal iID As Integer) As Integer
		Try
			Command = Nothing
			SQL = "SRV_SERVISNINALOZI_RADNJE_Delete"
			InitializeCommand()
			AddParameter("@SNR_ID", SqlDbType.Int, 15, iID)
			Return ExecuteScalar()
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function
	''' <summary>
	''' These procedure names have no SRV_ prefix, unlike the service order procedures above.
	''' </summary>
	Public Function TEHNOLOGIJA_GRUPE_GetAll() As DataTable
		Try
			Dim Result As New DataTable
			SQL = "TEHNOLOGIJA_GRUPE_GetAll"
			Command = Nothing
			InitializeCommand()
			FillDataTable(Result)
			Return Result
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function
	''' <summary>
	''' Sends only the name to the procedure and returns ExecuteScalar's value.
	''' </summary>
	Public Function TEHNOLOGIJA_GRUPE_Insert(oItem As SER_TehnologijaGrupa) As Integer
		Try
			Command = Nothing
			SQL = "TEHNOLOGIJA_GRUPE_Insert"
			InitializeCommand()
			AddParameter("@TG_NAZIV", SqlDbType.NVarChar, 50, oItem.NAZIV)
			Return ExecuteScalar()
		Catch ex As Exception
			Throw New Exception(ex.Message, ex.InnerException)
		End Try
	End Function
#End Region
End Class
