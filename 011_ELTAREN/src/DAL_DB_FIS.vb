' Data access for the FIS catalogue, built on the command helpers inherited from DAL_Common. Each
' method follows the same sequence: clear Command, name the stored procedure in SQL, call
' InitializeCommand, add parameters, then run it with ExecuteScalar or FillDataTable. Errors are
' rethrown as a plain Exception with the original message.
Imports DRATATO

Public Class DAL_DB_FIS
    Inherits DAL_Common
    Public Sub New(ConString As String)
        MyBase.New(ConString)

    End Sub
    Public Sub Dispose()
        MyBase.Dispose()
    End Sub
    ''' <summary>
    ''' Writes one catalogue item as one stored-procedure call per packaging entry, repeating the
    ''' product-level fields on every call; e.g. an item with three packagings makes three calls.
    ''' The result is the scalar of the last call, and an empty PACKAGING list makes no call and
    ''' returns 0. Only the first entry of each packaging's USAGETYPES is sent, so each packaging
    ''' needs at least one.
    ''' </summary>
    Public Function FIS_KATALOG_INSRT_UPDATE(oImput As FIS_KATALOG_ITEM) As Integer
        Try
            For Pack = 0 To oImput.PACKAGING.Count - 1

                SQL = "FIS_KATALOG_INSRT_UPDATE"
                ' Reset on every pass so InitializeCommand does not start from the previous
                ' packaging's command.
                Command = Nothing
                InitializeCommand()
                AddParameter("FISK_PPPID", SqlDbType.Int, 1000, CheckString(oImput.PPPID))
                AddParameter("FISK_PRODUCTNAME", SqlDbType.NVarChar, 50, CheckString(oImput.PRODUCTNAME))
                AddParameter("FISK_PRODUCTDESCRIPTION", SqlDbType.NVarChar, 250, CheckString(oImput.PRODUCTDESCRIPTION))
                AddParameter("FISK_REGISTRATIONDATE", SqlDbType.Date, 50, CheckDate(DateFromString(oImput.REGISTRATIONDATE)))
                AddParameter("FISK_REGISTRATIONENDDATE", SqlDbType.Date, 50, CheckDate(DateFromString(oImput.REGISTRATIONENDDATE)))
                AddParameter("FISK_EXPIRYDATEFORSALEOFSTOCK", SqlDbType.Date, 50, CheckDate(DateFromString(oImput.EXPIRYDATEFORSALEOFSTOCK)))
                AddParameter("FISK_EXPIRYDATEFORSALEANDUSEOFSTOCK", SqlDbType.Date, 50, CheckDate(DateFromString(oImput.EXPIRYDATEFORSALEANDUSEOFSTOCK)))
                AddParameter("FISK_UNITOFMEASURE", SqlDbType.NVarChar, 50, CheckString(oImput.UNITOFMEASURE))
                AddParameter("FISK_REGISTRATIONOWNER", SqlDbType.NVarChar, 50, CheckString(oImput.REGISTRATIONOWNER))
                AddParameter("FISK_PACKAGING_ID", SqlDbType.NVarChar, 10, CheckInteger(oImput.PACKAGING(Pack).ID))
                AddParameter("FISK_PACKAGING_TYPE", SqlDbType.NVarChar, 50, CheckString(oImput.PACKAGING(Pack).TYPE))
                AddParameter("FISK_PACKAGING_APPROVEDQUANTITY", SqlDbType.NVarChar, 10, CheckString(oImput.PACKAGING(Pack).APPROVEDQUANTITY))
                AddParameter("FISK_PACKAGING_USAGETYPECODE", SqlDbType.Int, 10, CheckString(oImput.PACKAGING(Pack).USAGETYPECODE))
                AddParameter("FISK_PACKAGING_USAGETYPES", SqlDbType.NChar, 50, CheckString(oImput.PACKAGING(Pack).USAGETYPES(0)))
                AddParameter("FISK_PACKAGING_REGISTRATIONDATE", SqlDbType.Date, 50, CheckDate(DateFromString(oImput.PACKAGING(Pack).REGISTRATIONDATE)))
                AddParameter("FISK_PACKAGING_REGISTRATIONENDDATE", SqlDbType.Date, 50, CheckDate(DateFromString(oImput.PACKAGING(Pack).REGISTRATIONENDDATE)))

                FIS_KATALOG_INSRT_UPDATE = ExecuteScalar()
            Next

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns all rows from the FIS_KATALOG_GET_ALL procedure in a new DataTable; the procedure is
    ''' called without parameters.
    ''' </summary>
    Public Function FIS_GET_KATALOG(ByVal oFilter As BASE_FILTER) As DataTable
        Try
            Command = Nothing
            FIS_GET_KATALOG = New DataTable
            SQL = "FIS_KATALOG_GET_ALL"
            InitializeCommand()
            FillDataTable(FIS_GET_KATALOG)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Function


End Class
