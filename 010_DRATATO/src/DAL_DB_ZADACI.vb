''' <summary>
''' Wraps the CRM_ZADACI stored procedures and REMINDERS_GetALL behind typed methods that take
''' cls_Zadatak objects, IDs or a BASE_FILTER. Each method follows the same sequence on state
''' inherited from DAL_Common: clear Command, set SQL to the procedure name, call InitializeCommand,
''' add parameters, then run ExecuteScalar, ExecuteStoredProcedure, FillDataTable or FillDataSet.
''' Writes return an Integer and reads return a DataTable or DataSet. Several parameters are taken
''' from G_Korisnik_Logged instead of the arguments, so a logged-in user must be set before those
''' calls. Every failure is rethrown as a new Exception carrying the original message and inner
''' exception.
''' </summary>
Public Class DAL_DB_ZADACI
    Inherits DAL_Common

    Public Sub New(ConString As String)
        MyBase.New(ConString)

    End Sub
    Public Overloads Sub Dispose()
        MyBase.Dispose()

    End Sub
    Public Function ZADACI_Insert(oZadatak As cls_Zadatak) As Integer
        Try
            ' Each method resets the inherited Command and sets SQL before InitializeCommand, so
            ' one instance can run several procedures one after another.
            Command = Nothing

            SQL = "CRM_ZADACI_Insert"

            InitializeCommand()
            ' A new task is always sent with ZAD_ODOBRENO 0; in this class only
            ' ZADACI_UPDATE_ODOBRENJE sends the object's ODOBRENO value.
            AddParameter("@ZAD_ODOBRENO", SqlDbType.Int, 50, 0)
            ' The creator and the last modifier both come from G_Korisnik_Logged, not from
            ' oZadatak, so a new task starts with the same user in both columns.
            AddParameter("@ZAD_KOR_KRE_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(G_Korisnik_Logged.ID))
            AddParameter("@ZAD_KOR_DOD_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oZadatak.KOR_DOD_ID))
            AddParameter("@ZAD_KOR_MOD_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(G_Korisnik_Logged.ID))
            AddParameter("@ZAD_STATUS_ID", SqlDbType.Int, 50, oZadatak.STATUS_ID)
            AddParameter("@ZAD_NOTE_ID", SqlDbType.UniqueIdentifier, 50, mod_Global.CheckGUID(oZadatak.NOTE_ID))
            ' Creation and modification times both use Now at the moment of the call, so a fresh
            ' task starts with equal values and the object's own dates for these are not read.
            AddParameter("@ZAD_DAT_KRE", SqlDbType.DateTime, 50, mod_Global.CheckDate(Now))
            AddParameter("@ZAD_DAT_MOD", SqlDbType.DateTime, 50, mod_Global.CheckDate(Now))
            AddParameter("@ZAD_DAT_ZAHTJ_ZAVRSETKA", SqlDbType.DateTime, 50, mod_Global.CheckDate(oZadatak.DAT_ZAHTJ_ZAVRSETKA))
            AddParameter("@ZAD_DAT_ODOBRENJA", SqlDbType.DateTime, 50, mod_Global.CheckDate(oZadatak.DAT_ODOBRENJA))
            AddParameter("@ZAD_DAT_REMIND_KOR_KRE", SqlDbType.DateTime, 50, mod_Global.CheckDate(oZadatak.DAT_REMIND_KOR_KRE))
            AddParameter("@ZAD_DAT_REMIND_KOR_DOD", SqlDbType.DateTime, 50, mod_Global.CheckDate(oZadatak.DAT_REMIND_KOR_DOD))
            AddParameter("@ZAD_OPIS_ZAHTJEVA", SqlDbType.NVarChar, 1000, mod_Global.CheckString(oZadatak.OPIS_ZAHTJEVA))
            AddParameter("@ZAD_OPIS_ODGOVOR", SqlDbType.NVarChar, 1000, mod_Global.CheckString(oZadatak.OPIS_ODGOVOR))
            AddParameter("@ZAD_NASLOV", SqlDbType.NVarChar, 50, mod_Global.CheckString(oZadatak.NASLOV))
            AddParameter("@ZAD_COMPANY_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oZadatak.COMPANY_ID))
            AddParameter("@ZAD_CONTACT_ID", SqlDbType.UniqueIdentifier, 50, mod_Global.CheckGUID(oZadatak.CONTACT_ID))
            ' The procedure's scalar result is returned as the Integer result of the insert.
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function ZADACI_Update(oZadatak As cls_Zadatak) As Integer
        Try
            Command = Nothing

            SQL = "CRM_ZADACI_Update"

            InitializeCommand()
            AddParameter("@ZAD_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oZadatak.ID))
            ' Update also sends 0 for ZAD_ODOBRENO on every call, regardless of oZadatak.ODOBRENO.
            AddParameter("@ZAD_ODOBRENO", SqlDbType.Int, 50, 0)
            AddParameter("@ZAD_KOR_DOD_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oZadatak.KOR_DOD_ID))
            ' Unlike Insert, the modifier and the modification date are read from the object, so
            ' the caller supplies KOR_MOD_ID and DAT_MOD before calling.
            AddParameter("@ZAD_KOR_MOD_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oZadatak.KOR_MOD_ID))
            AddParameter("@ZAD_STATUS_ID", SqlDbType.Int, 50, oZadatak.STATUS_ID)
            AddParameter("@ZAD_NOTE_ID", SqlDbType.UniqueIdentifier, 50, mod_Global.CheckGUID(oZadatak.NOTE_ID))
            AddParameter("@ZAD_DAT_MOD", SqlDbType.DateTime, 50, mod_Global.CheckDate(oZadatak.DAT_MOD))
            AddParameter("@ZAD_DAT_ZAHTJ_ZAVRSETKA", SqlDbType.DateTime, 50, mod_Global.CheckDate(oZadatak.DAT_ZAHTJ_ZAVRSETKA))
            AddParameter("@ZAD_DAT_ODOBRENJA", SqlDbType.DateTime, 50, mod_Global.CheckDate(oZadatak.DAT_ODOBRENJA))
            AddParameter("@ZAD_DAT_REMIND_KOR_KRE", SqlDbType.DateTime, 50, mod_Global.CheckDate(oZadatak.DAT_REMIND_KOR_KRE))
            AddParameter("@ZAD_DAT_REMIND_KOR_DOD", SqlDbType.DateTime, 50, mod_Global.CheckDate(oZadatak.DAT_REMIND_KOR_DOD))
            AddParameter("@ZAD_OPIS_ZAHTJEVA", SqlDbType.NVarChar, 1000, mod_Global.CheckString(oZadatak.OPIS_ZAHTJEVA))
            AddParameter("@ZAD_OPIS_ODGOVOR", SqlDbType.NVarChar, 1000, mod_Global.CheckString(oZadatak.OPIS_ODGOVOR))
            AddParameter("@ZAD_NASLOV", SqlDbType.NVarChar, 50, mod_Global.CheckString(oZadatak.NASLOV))
            AddParameter("@ZAD_COMPANY_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oZadatak.COMPANY_ID))
            AddParameter("@ZAD_CONTACT_ID", SqlDbType.UniqueIdentifier, 50, mod_Global.CheckGUID(oZadatak.CONTACT_ID))

            ' Returns the result of ExecuteStoredProcedure rather than a scalar from the
            ' procedure.
            Return ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function ZADACI_GetByID(iID As Integer) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "CRM_ZADACI_GetByID"

            InitializeCommand()
            AddParameter("@ZAD_ID", SqlDbType.Int, 15, iID)

            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' The user is always the logged-in one; the only argument is the bNEODOBRENE flag, which is
    ''' sent as an Int parameter.
    ''' </summary>
    Public Function ZADACI_Get_By_KorisnikID(bNEODOBRENE As Boolean) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "CRM_ZADACI_Get_By_KorisnikID"

            InitializeCommand()
            AddParameter("@KOR_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(G_Korisnik_Logged.ID))
            AddParameter("@NEODOBRENE", SqlDbType.Int, 50, bNEODOBRENE)
            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function ZADACI_Get_By_Filter(oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            Dim dt As New DataTable
            SQL = "CRM_ZADACI_Get_By_Filter"

            InitializeCommand()
            ' Only KorisnikID goes through CheckInteger; INDEX and FindString are passed as they
            ' are.
            AddParameter("@KOR_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oFilter.KorisnikID))
            AddParameter("@INDEX", SqlDbType.Int, 50, oFilter.INDEX)
            AddParameter("@FIND_STRING", SqlDbType.NVarChar, 50, oFilter.FindString)

            FillDataTable(dt)
            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function ZADACI_Delete(iID As Integer) As Integer
        Try
            Command = Nothing

            SQL = "CRM_ZADACI_Delete"

            InitializeCommand()
            AddParameter("@ZAD_ID", SqlDbType.Int, 35, iID)

            ' Returns the procedure's scalar result as the Integer result.
            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Sends both the task ID and the user ID to CRM_ZADACI_DeleteReminder and returns its scalar
    ''' result.
    ''' </summary>
    Public Function ZADACI_DeleteReminder(iID As Integer, iKOR_ID As Integer) As Integer
        Try
            Command = Nothing

            SQL = "CRM_ZADACI_DeleteReminder"

            InitializeCommand()
            AddParameter("@ZAD_ID", SqlDbType.Int, 35, iID)
            AddParameter("@KOR_ID", SqlDbType.Int, 35, iKOR_ID)

            Return ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' The only method here that sends oZadatak.ODOBRENO; apart from the ID and DAT_ODOBRENJA, no
    ''' other field of the task is passed.
    ''' </summary>
    Public Function ZADACI_UPDATE_ODOBRENJE(oZadatak As cls_Zadatak) As Integer
        Try
            Command = Nothing

            SQL = "CRM_ZADACI_UPDATE_ODOBRENJE"

            InitializeCommand()
            AddParameter("@ZAD_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(oZadatak.ID))
            AddParameter("@ZAD_ODOBRENO", SqlDbType.Int, 50, oZadatak.ODOBRENO)
            AddParameter("@ZAD_DAT_ODOBRENJA", SqlDbType.DateTime, 50, mod_Global.CheckDate(oZadatak.DAT_ODOBRENJA))

            Return ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' The user and end date go through CheckInteger and CheckDate, while the birthday flag and
    ''' period are passed unchecked. The result is filled into a DataSet table named REMINDERS.
    ''' </summary>
    Public Function REMINDERS_GetALL(iKorisnikID As Integer, datDatum As Date, bRodjendani As Boolean, iRodjendanPeriod As Integer) As DataSet
        Try
            Command = Nothing
            Dim ds As New DataSet
            SQL = "REMINDERS_GetALL"

            InitializeCommand()
            AddParameter("@USR_ID", SqlDbType.Int, 50, mod_Global.CheckInteger(iKorisnikID))
            AddParameter("@END_DATE", SqlDbType.DateTime, 50, mod_Global.CheckDate(datDatum))
            ' IS_RODJENDANI is a Bit parameter, unlike the Int used for NEODOBRENE.
            AddParameter("@IS_RODJENDANI", SqlDbType.Bit, 50, bRodjendani)
            AddParameter("@RODJENDANI_PERIOD", SqlDbType.Int, 50, iRodjendanPeriod)

            FillDataSet(ds, "REMINDERS")
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
