' Wraps the stored procedures for recept headers, their stavke lines and the pomagala list, each
' method being one procedure call made through the Command and SQL members inherited from
' DAL_Common. Every method runs the same steps on that shared instance state: it sets Command to
' Nothing, names its procedure in SQL, calls InitializeCommand, adds parameters, then runs the
' call through FillDataTable, FillDataSet, ExecuteScalar or ExecuteStoredProcedure. RECEPT_Insert
' and RECEPT_Update save the header first and then walk the attached dtImput table, giving each
' row to FIN_ReceptStavkaItem to insert, update or delete its line. The stavke and pomagala
' methods are single-row calls.
Partial Public Class DAL_DB_FINANCE
    Inherits DRATATO.DAL_Common

#Region "Izdani Recepti"

    ''' <summary>
    ''' Returns the rows of FIN_RECEPTI_Get_By_Filter for the dates, contact, two option codes and
    ''' search text carried by oFilter; each filter value goes through a mod_Global Check helper
    ''' before it becomes a parameter.
    ''' </summary>
    Public Function RECEPTI_Get_By_Filter(ByVal oFilter As DRATATO.BASE_FILTER) As DataTable
        Try
            ' The table is created before the call, so the function's return variable is the table
            ' that FillDataTable fills.
            RECEPTI_Get_By_Filter = New DataTable
            Me.SQL = "FIN_RECEPTI_Get_By_Filter"
            ' Each method sets SQL and clears Command before InitializeCommand, and adds
            ' parameters only after it; a new method here should keep the same order.
            Me.Command = Nothing
            Me.InitializeCommand()
            Me.AddParameter("@DATE_START", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateFrom))
            Me.AddParameter("@DATE_END", SqlDbType.DateTime, 25, DRATATO.mod_Global.CheckDate(oFilter.DateTo))
            Me.AddParameter("@CHOSED_OPTION", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.CHOSED_OPTION))
            Me.AddParameter("@CONTACT_ID", SqlDbType.UniqueIdentifier, 25, DRATATO.mod_Global.CheckGUID(oFilter.ContactID))
            Me.AddParameter("@CHOSED_OPTION_2", SqlDbType.Int, 25, DRATATO.mod_Global.CheckInteger(oFilter.CHOSED_OPTION_2))
            Me.AddParameter("@FIND_STRING", SqlDbType.VarChar, 50, DRATATO.mod_Global.CheckString(oFilter.FindString))
            Me.FillDataTable(RECEPTI_Get_By_Filter)
        Catch ex As Exception
            ' The rethrown Exception keeps the caught exception's message and its inner exception,
            ' but not the caught exception itself, its type or its stack trace; every method in
            ' this class rethrows this way.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Asks FIN_RECEPTI_GetNextFileNumber for the next file number within iYEAR; the scalar it
    ''' returns is converted to Integer on assignment.
    ''' </summary>
    Public Function RECEPTI_GetNextFileNumber(ByVal iYEAR As Integer) As Integer
        Try
            Me.SQL = "FIN_RECEPTI_GetNextFileNumber"
            Me.Command = Nothing
            Me.InitializeCommand()
            Me.AddParameter("@YEAR", SqlDbType.Int, 25, iYEAR)
            RECEPTI_GetNextFileNumber = Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function
    ''' <summary>
    ''' Saves a new recept header, then applies the changes held in its dtImput rows, and returns
    ''' the ID the insert procedure yields.
    ''' </summary>
    Public Function RECEPT_Insert(ByVal oImput As FIN_Recept) As Integer
        Try
            Me.SQL = "FIN_RECEPT_Insert"
            Me.Command = Nothing
            Me.InitializeCommand()
            ' Unlike RECEPT_Update, this parameter list includes SO_ID, DATE_CREATED and
            ' USER_CREATED_ID, so those three values are written only when the recept is first
            ' inserted.
            Me.AddParameter("@RCPT_CONTACT_ID", SqlDbType.UniqueIdentifier, 35, DRATATO.mod_Global.CheckGUID(oImput.CONTACT_ID))
            Me.AddParameter("@RCPT_POTVRDA_BROJ", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.POTVRDA_BROJ))
            Me.AddParameter("@RCPT_ISPOSTAVA_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(oImput.ISPOSTAVA_ID))
            Me.AddParameter("@RCPT_KATEGORIJA", SqlDbType.NVarChar, 5, DRATATO.mod_Global.CheckString(oImput.KATEGORIJA))
            Me.AddParameter("@RCPT_MATICNI_BROJ_OSIURANIKA", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.MATICNI_BROJ_OSIURANIKA))
            Me.AddParameter("@RCPT_BROJ_DOPUNSKOG_OSIGURANJA", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.BROJ_DOPUNSKOG_OSIGURANJA))
            Me.AddParameter("@RCPT_EU_ISKAZNICA_BROJ", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.EU_ISKAZNICA_BROJ))
            Me.AddParameter("@RCPT_DATUM_NARUDZBE_POMAGALA", SqlDbType.DateTime, 15, DRATATO.mod_Global.CheckDate(oImput.DATUM_NARUDZBE_POMAGALA))
            Me.AddParameter("@RCPT_DATUM_IZDAVANJA_POMAGALA", SqlDbType.DateTime, 15, DRATATO.mod_Global.CheckDate(oImput.DATUM_IZDAVANJA_POMAGALA))
            ' The amount parameters and IS_FREE are passed as they are, without a mod_Global Check
            ' helper, unlike the ID, text and date values.
            Me.AddParameter("@RCPT_IZNOS_TOTAL", SqlDbType.Decimal, 15, oImput.IZNOS_TOTAL)
            Me.AddParameter("@RCPT_IZNOS_OSIURANE_OSOBE", SqlDbType.Decimal, 15, oImput.IZNOS_OSIURANE_OSOBE)
            Me.AddParameter("@RCPT_IZNOS_DOPUNSKO", SqlDbType.Decimal, 35, oImput.IZNOS_DOPUNSKO)
            Me.AddParameter("@RCPT_IZNOS_DOPUNSKO_PDV", SqlDbType.Decimal, 70, oImput.IZNOS_DOPUNSKO_PDV)
            Me.AddParameter("@RCPT_IZNOS_OSNOVNO", SqlDbType.Decimal, 35, oImput.IZNOS_OSNOVNO)
            Me.AddParameter("@RCPT_IZNOS_OSNOVNO_PDV", SqlDbType.Decimal, 35, oImput.IZNOS_OSNOVNO_PDV)
            Me.AddParameter("@RCPT_DATE_CREATED", SqlDbType.DateTime, 35, DRATATO.mod_Global.CheckDate(oImput.DATE_CREATED))
            Me.AddParameter("@RCPT_USER_CREATED_ID", SqlDbType.Int, 30, DRATATO.mod_Global.CheckInteger(oImput.USER_CREATED_ID))
            Me.AddParameter("@RCPT_AKTIVNOST_OSNOVNO", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.AKTIVNOST_OSNOVNO))
            Me.AddParameter("@RCPT_AKTIVNOST_DOPUNSKO", SqlDbType.NVarChar, 35, DRATATO.mod_Global.CheckString(oImput.AKTIVNOST_DOPUNSKO))
            Me.AddParameter("@RCPT_IDENTIFIKACIJA_OSIGURANIKA_1", SqlDbType.NVarChar, 35, DRATATO.mod_Global.CheckString(oImput.IDENTIFIKACIJA_OSIGURANIKA_1))
            Me.AddParameter("@RCPT_IDENTIFIKACIJA_OSIGURANIKA_2", SqlDbType.NVarChar, 35, DRATATO.mod_Global.CheckString(oImput.IDENTIFIKACIJA_OSIGURANIKA_2))
            Me.AddParameter("@RCPT_BILL_ID", SqlDbType.Int, 35, DRATATO.mod_Global.CheckInteger(oImput.BILL_ID))
            Me.AddParameter("@RCPT_NAPOMENA", SqlDbType.NVarChar, 500, DRATATO.mod_Global.CheckString(oImput.NAPOMENA))
            Me.AddParameter("@RCPT_SO_ID", SqlDbType.Int, 35, DRATATO.mod_Global.CheckInteger(oImput.SO_ID))
            Me.AddParameter("@RCPT_HZZO_FILE_YEAR", SqlDbType.Int, 35, DRATATO.mod_Global.CheckInteger(oImput.HZZO_FILE_YEAR))
            Me.AddParameter("@RCPT_HZZO_FILE_NUMBER", SqlDbType.Int, 35, DRATATO.mod_Global.CheckInteger(oImput.HZZO_FILE_NUMBER))
            Me.AddParameter("@RCPT_IS_FREE", SqlDbType.Bit, 35, oImput.IS_FREE)

            ' The scalar result is taken as the new header ID and copied onto oImput before the
            ' loop, so each FIN_ReceptStavkaItem below is built with the parent ID it belongs to.
            Dim iID As Integer = Me.ExecuteScalar()
            oImput.ID = iID
            ' When dtImput is Nothing only the header is saved; otherwise each row picks its own
            ' action from its ID, DELETED and POMAGALO_ID values.
            If Not oImput.dtImput Is Nothing Then
                For i As Integer = 0 To oImput.dtImput.Rows.Count - 1 Step 1
                    Dim oStavka As New FIN_ReceptStavkaItem(oImput.dtImput.Rows(i), oImput.ID)
                    ' A positive ID marks a line that already exists: DELETED removes it,
                    ' otherwise it is rewritten. Lines with no ID are new and are inserted only if
                    ' they are not flagged DELETED and have a positive POMAGALO_ID; e.g. a new row
                    ' with POMAGALO_ID 0, or a new row already flagged DELETED, is skipped and
                    ' never stored.
                    If oStavka.ID > 0 Then
                        If oStavka.DELETED = True Then
                            oStavka.Delete()
                        Else
                            oStavka.Update()
                        End If
                    Else
                        If oStavka.DELETED = False And oStavka.POMAGALO_ID > 0 Then
                            oStavka.Insert()
                        End If
                    End If
                Next
            End If
            ' Returns the same iID that was stored on oImput.ID before the rows were processed.
            RECEPT_Insert = iID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Writes only the file year and number onto recept iRCPT_ID; the number comes before the year
    ''' in the argument list, while the procedure receives them by parameter name. The raw scalar is
    ''' returned unconverted as Object.
    ''' </summary>
    Public Function RECEPT_Update_HZZO_FILE_DATA(iRCPT_ID As Integer, ByVal iFile_br As Integer, ByVal iYear As Integer) As Object
        Try
            Me.SQL = "FIN_RECEPT_Update_HZZO_FILE_DATA"
            Me.Command = Nothing
            Me.InitializeCommand()
            Me.AddParameter("@RCPT_ID", SqlDbType.Int, 150, iRCPT_ID)
            Me.AddParameter("@RCPT_HZZO_FILE_YEAR", SqlDbType.Int, 35, DRATATO.mod_Global.CheckInteger(iYear))
            Me.AddParameter("@RCPT_HZZO_FILE_NUMBER", SqlDbType.Int, 35, DRATATO.mod_Global.CheckInteger(iFile_br))
            RECEPT_Update_HZZO_FILE_DATA = Me.ExecuteScalar()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Rewrites the existing header identified by oImput.ID, then applies the dtImput rows by the
    ''' same rules RECEPT_Insert uses.
    ''' </summary>
    Public Function RECEPT_Update(ByVal oImput As FIN_Recept) As Integer
        Try
            Me.SQL = "FIN_RECEPT_Update"
            Me.Command = Nothing
            Me.InitializeCommand()
            ' @RCPT_ID selects the row; SO_ID, DATE_CREATED and USER_CREATED_ID are not sent on
            ' update.
            Me.AddParameter("@RCPT_ID", SqlDbType.Int, 150, oImput.ID)
            Me.AddParameter("@RCPT_CONTACT_ID", SqlDbType.UniqueIdentifier, 35, DRATATO.mod_Global.CheckGUID(oImput.CONTACT_ID))
            Me.AddParameter("@RCPT_POTVRDA_BROJ", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.POTVRDA_BROJ))
            Me.AddParameter("@RCPT_ISPOSTAVA_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(oImput.ISPOSTAVA_ID))
            Me.AddParameter("@RCPT_KATEGORIJA", SqlDbType.NVarChar, 5, DRATATO.mod_Global.CheckString(oImput.KATEGORIJA))
            Me.AddParameter("@RCPT_MATICNI_BROJ_OSIURANIKA", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.MATICNI_BROJ_OSIURANIKA))
            Me.AddParameter("@RCPT_BROJ_DOPUNSKOG_OSIGURANJA", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.BROJ_DOPUNSKOG_OSIGURANJA))
            Me.AddParameter("@RCPT_EU_ISKAZNICA_BROJ", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.EU_ISKAZNICA_BROJ))
            Me.AddParameter("@RCPT_DATUM_NARUDZBE_POMAGALA", SqlDbType.DateTime, 15, DRATATO.mod_Global.CheckDate(oImput.DATUM_NARUDZBE_POMAGALA))
            Me.AddParameter("@RCPT_DATUM_IZDAVANJA_POMAGALA", SqlDbType.DateTime, 15, DRATATO.mod_Global.CheckDate(oImput.DATUM_IZDAVANJA_POMAGALA))
            Me.AddParameter("@RCPT_IZNOS_TOTAL", SqlDbType.Decimal, 15, oImput.IZNOS_TOTAL)
            Me.AddParameter("@RCPT_IZNOS_OSIURANE_OSOBE", SqlDbType.Decimal, 15, oImput.IZNOS_OSIURANE_OSOBE)
            Me.AddParameter("@RCPT_IZNOS_DOPUNSKO", SqlDbType.Decimal, 35, oImput.IZNOS_DOPUNSKO)
            Me.AddParameter("@RCPT_IZNOS_DOPUNSKO_PDV", SqlDbType.Decimal, 70, oImput.IZNOS_DOPUNSKO_PDV)
            Me.AddParameter("@RCPT_IZNOS_OSNOVNO", SqlDbType.Decimal, 35, oImput.IZNOS_OSNOVNO)
            Me.AddParameter("@RCPT_IZNOS_OSNOVNO_PDV", SqlDbType.Decimal, 35, oImput.IZNOS_OSNOVNO_PDV)
            Me.AddParameter("@RCPT_AKTIVNOST_OSNOVNO", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.AKTIVNOST_OSNOVNO))
            Me.AddParameter("@RCPT_AKTIVNOST_DOPUNSKO", SqlDbType.NVarChar, 35, DRATATO.mod_Global.CheckString(oImput.AKTIVNOST_DOPUNSKO))
            Me.AddParameter("@RCPT_IDENTIFIKACIJA_OSIGURANIKA_1", SqlDbType.NVarChar, 35, DRATATO.mod_Global.CheckString(oImput.IDENTIFIKACIJA_OSIGURANIKA_1))
            Me.AddParameter("@RCPT_IDENTIFIKACIJA_OSIGURANIKA_2", SqlDbType.NVarChar, 35, DRATATO.mod_Global.CheckString(oImput.IDENTIFIKACIJA_OSIGURANIKA_2))
            Me.AddParameter("@RCPT_BILL_ID", SqlDbType.Int, 35, DRATATO.mod_Global.CheckInteger(oImput.BILL_ID))
            Me.AddParameter("@RCPT_NAPOMENA", SqlDbType.NVarChar, 500, DRATATO.mod_Global.CheckString(oImput.NAPOMENA))
            Me.AddParameter("@RCPT_HZZO_FILE_YEAR", SqlDbType.Int, 35, DRATATO.mod_Global.CheckInteger(oImput.HZZO_FILE_YEAR))
            Me.AddParameter("@RCPT_HZZO_FILE_NUMBER", SqlDbType.Int, 35, DRATATO.mod_Global.CheckInteger(oImput.HZZO_FILE_NUMBER))
            Me.AddParameter("@RCPT_IS_FREE", SqlDbType.Bit, 35, oImput.IS_FREE)

            ' The scalar result is discarded, as the header ID is already known from oImput.
            Me.ExecuteScalar()
            If Not oImput.dtImput Is Nothing Then
                For i As Integer = 0 To oImput.dtImput.Rows.Count - 1 Step 1
                    ' Each row is linked to oImput.ID, the existing header, rather than to a value
                    ' returned by the update call.
                    Dim oStavka As New FIN_ReceptStavkaItem(oImput.dtImput.Rows(i), oImput.ID)
                    If oStavka.ID > 0 Then
                        If oStavka.DELETED = True Then
                            oStavka.Delete()
                        Else
                            oStavka.Update()
                        End If
                    Else
                        If oStavka.DELETED = False And oStavka.POMAGALO_ID > 0 Then
                            oStavka.Insert()
                        End If
                    End If
                Next
            End If
            ' Returns 1 whenever no exception occurs; the value carries no row count from the
            ' database.
            RECEPT_Update = 1
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Loads recept iID into a new DataSet through FillDataSet, passing "ALL" as its second
    ''' argument; it is the only method here that returns a DataSet.
    ''' </summary>
    Public Function RECEPT_GetByID(ByVal iID As Integer) As DataSet
        Try
            Command = Nothing
            RECEPT_GetByID = New DataSet
            Me.SQL = "FIN_RECEPT_GetByID"
            Me.InitializeCommand()
            Me.AddParameter("@RCPT_ID", SqlDbType.Int, 15, iID)
            Me.FillDataSet(RECEPT_GetByID, "ALL")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes recept iID through FIN_RECEPTI_Delete and returns the scalar that procedure yields,
    ''' converted to Integer.
    ''' </summary>
    Public Function RECEPT_Delete(ByVal iID As Integer) As Integer
        Try
            Command = Nothing
            Me.SQL = "FIN_RECEPTI_Delete"
            Me.InitializeCommand()
            Me.AddParameter("@RCPT_ID", SqlDbType.Int, 15, iID)
            RECEPT_Delete = Me.ExecuteScalar
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Inserts one line for the recept in RECEPT_ID with its pomagalo, tax, prices, quantity and
    ''' line amount; the returned scalar is converted to Integer. The decimal values are passed
    ''' unchecked.
    ''' </summary>
    Public Function RECEPT_STAVKE_Insert(ByVal oImput As FIN_ReceptStavkaItem) As Integer
        Try
            Command = Nothing
            Me.SQL = "FIN_RECEPT_STAVKE_Insert"
            Me.InitializeCommand()
            Me.AddParameter("@RS_RCPT_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(oImput.RECEPT_ID))
            Me.AddParameter("@RS_POMAGALO_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(oImput.POMAGALO_ID))
            Me.AddParameter("@RS_TAX_ID", SqlDbType.Int, 1000, DRATATO.mod_Global.CheckInteger(oImput.TAX_ID))
            Me.AddParameter("@RS_MPC", SqlDbType.Decimal, 50, oImput.MPC)
            Me.AddParameter("@RS_VPC", SqlDbType.Decimal, 50, oImput.VPC)
            Me.AddParameter("@RS_KOLICINA", SqlDbType.Decimal, 50, oImput.KOLICINA)
            Me.AddParameter("@RS_IZNOS_STAVKE_MPC", SqlDbType.Decimal, 50, oImput.IZNOS_STAVKE_MPC)
            RECEPT_STAVKE_Insert = Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function
    Public Sub RECEPT_STAVKE_Delete(ByVal iID As Integer)
        Try
            Command = Nothing
            Me.SQL = "FIN_RECEPT_STAVKE_Delete"
            Me.InitializeCommand()
            Me.AddParameter("@RS_ID", SqlDbType.Int, 15, iID)
            Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub RECEPT_STAVKE_Update(ByVal oImput As FIN_ReceptStavkaItem)
        Try

            Command = Nothing
            Me.SQL = "FIN_RECEPT_STAVKE_Update"
            Me.InitializeCommand()
            Me.AddParameter("@RS_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(oImput.ID))
            Me.AddParameter("@RS_RCPT_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(oImput.RECEPT_ID))
            Me.AddParameter("@RS_POMAGALO_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(oImput.POMAGALO_ID))
            Me.AddParameter("@RS_TAX_ID", SqlDbType.Int, 1000, DRATATO.mod_Global.CheckInteger(oImput.TAX_ID))
            Me.AddParameter("@RS_MPC", SqlDbType.Decimal, 50, oImput.MPC)
            Me.AddParameter("@RS_KOLICINA", SqlDbType.Decimal, 50, oImput.KOLICINA)
            Me.AddParameter("@RS_IZNOS_STAVKE_MPC", SqlDbType.Decimal, 50, oImput.IZNOS_STAVKE_MPC)
            Me.AddParameter("@RS_VPC", SqlDbType.Decimal, 50, oImput.VPC)
            Me.ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Function RECEPT_STAVKE_GetBy_RCPT_ID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            RECEPT_STAVKE_GetBy_RCPT_ID = New DataTable
            Me.SQL = "FIN_RECEPT_STAVKE_GetBy_RCPT_ID"
            Me.InitializeCommand()
            Me.AddParameter("@RCPT_ID", SqlDbType.Int, 15, iID)
            Me.FillDataTable(RECEPT_STAVKE_GetBy_RCPT_ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function RECEPT_STAVKE_GetByID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            RECEPT_STAVKE_GetByID = New DataTable
            Me.SQL = "FIN_RECEPT_STAVKE_GetByID"
            Me.InitializeCommand()
            Me.AddParameter("@RCPT_ID", SqlDbType.Int, 15, iID)
            Me.FillDataTable(RECEPT_STAVKE_GetByID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

#Region "Recept Pomagala"
    ''' <summary>
    ''' Returns the whole pomagala list; no parameters are added, so the result is whatever
    ''' FIN_RECEPT_POMAGALA_GetAll selects on its own.
    ''' </summary>
    Public Function RECEPT_POMAGALA_GetAll() As DataTable
        Try
            RECEPT_POMAGALA_GetAll = New DataTable
            Me.SQL = "FIN_RECEPT_POMAGALA_GetAll"
            Me.Command = Nothing
            Me.InitializeCommand()
            Me.FillDataTable(RECEPT_POMAGALA_GetAll)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Adds a pomagalo with name, code, VPC price, active flag and tax ID; CIJENA_VPC and IS_ACTIVE
    ''' go in unchecked, and the returned scalar is converted to Integer.
    ''' </summary>
    Public Function RECEPT_POMAGALA_Insert(ByVal oImput As FIN_ReceptPomagalo) As Integer
        Try
            Command = Nothing
            Me.SQL = "FIN_RECEPT_POMAGALA_Insert"
            Me.InitializeCommand()
            Me.AddParameter("@PMG_NAZIV", SqlDbType.NVarChar, 150, DRATATO.mod_Global.CheckString(oImput.NAZIV))
            Me.AddParameter("@PMG_SIFRA", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.SIFRA))
            Me.AddParameter("@PMG_CIJENA_VPC", SqlDbType.Decimal, 50, oImput.CIJENA_VPC)
            Me.AddParameter("@PMG_IS_ACTIVE", SqlDbType.Bit, 50, oImput.IS_ACTIVE)
            Me.AddParameter("@PMG_TAX_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(oImput.TAXES_ID))
            RECEPT_POMAGALA_Insert = Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Sub RECEPT_POMAGALA_Delete(ByVal iID As Integer)
        Try
            Command = Nothing
            Me.SQL = "FIN_RECEPT_POMAGALA_Delete"
            Me.InitializeCommand()
            Me.AddParameter("@PMG_ID", SqlDbType.Int, 15, iID)
            Me.ExecuteScalar()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Sub RECEPT_POMAGALA_Update(ByVal oImput As FIN_ReceptPomagalo)
        Try
            Command = Nothing
            Me.SQL = "FIN_RECEPT_POMAGALA_Update"
            Me.InitializeCommand()
            Me.AddParameter("@PMG_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(oImput.ID))
            Me.AddParameter("@PMG_NAZIV", SqlDbType.NVarChar, 150, DRATATO.mod_Global.CheckString(oImput.NAZIV))
            Me.AddParameter("@PMG_SIFRA", SqlDbType.NVarChar, 50, DRATATO.mod_Global.CheckString(oImput.SIFRA))
            Me.AddParameter("@PMG_CIJENA_VPC", SqlDbType.Decimal, 50, oImput.CIJENA_VPC)
            Me.AddParameter("@PMG_IS_ACTIVE", SqlDbType.Bit, 50, oImput.IS_ACTIVE)
            Me.AddParameter("@PMG_TAX_ID", SqlDbType.Int, 50, DRATATO.mod_Global.CheckInteger(oImput.TAXES_ID))
            Me.ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
    ''' <summary>
    ''' Loads one pomagalo by iID into a new table, which is empty of rows if the procedure finds
    ''' none.
    ''' </summary>
    Public Function RECEPT_POMAGALA_GetByID(ByVal iID As Integer) As DataTable
        Try
            Command = Nothing
            RECEPT_POMAGALA_GetByID = New DataTable
            Me.SQL = "FIN_RECEPT_POMAGALA_GetByID"
            Me.InitializeCommand()
            Me.AddParameter("@PMG_ID", SqlDbType.Int, 15, iID)
            Me.FillDataTable(RECEPT_POMAGALA_GetByID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
End Class
