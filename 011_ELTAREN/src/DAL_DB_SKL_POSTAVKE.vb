' Reads and writes the warehouse settings through two stored procedures, using the command
' machinery inherited from DAL_Common. Each call follows the same steps: clear Command, name the
' procedure in SQL, call InitializeCommand, add any parameters, then run it. A failure in either
' method is rethrown to the caller as a plain Exception.
Imports DRATATO

''' <summary>
''' The warehouse settings row (SKL_POSTAVKE, one row): read into RM_Postavke and written back.
''' </summary>
Public Class DAL_DB_SKL_POSTAVKE
    Inherits DAL_Common

    Public Sub New(ByVal ConString As String)
        MyBase.New(ConString)
    End Sub

    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub

    Public Function SKL_POSTAVKE_GET() As DataTable
        Dim DT As New DataTable
        Try
            ' Command is cleared and rebuilt on every call, so each call on this object starts
            ' from its own command instead of the previous one.
            Command = Nothing
            SQL = "SKL_POSTAVKE_GET"
            InitializeCommand()
            ' A failed read throws, so a failure never comes back as an empty table; an empty DT
            ' only means the procedure returned no rows.
            FillDataTable(DT)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return DT
    End Function

    Public Function SKL_POSTAVKE_Update(ByVal oImput As RM_Postavke) As Integer
        Try
            Command = Nothing
            SQL = "SKL_POSTAVKE_Update"
            InitializeCommand()
            ' Warehouse IDs, strings and the date go through the Check helpers before they are
            ' sent, while every Bit flag is passed from oImput unchanged.
            AddParameter("@SP_DEFAULT_SKL_ID_MALOPRODAJA", SqlDbType.Int, 15, CheckInteger(oImput.DEFAULT_SKL_ID_MALOPRODAJA))
            AddParameter("@SP_DEFAULT_SKL_ID_ROBNO", SqlDbType.Int, 15, CheckInteger(oImput.DEFAULT_SKL_ID_ROBNO))
            AddParameter("@SP_MARZA_CHANGE", SqlDbType.Bit, 1, oImput.MARZA_CHANGE)
            AddParameter("@SP_PRICE_JED_PRODAJNI_CHANGE", SqlDbType.Bit, 1, oImput.PRICE_JED_PRODAJNI_CHANGE)
            AddParameter("@SP_USE_VALUE_LIST", SqlDbType.Bit, 1, oImput.USE_VALUE_LIST)
            AddParameter("@SP_ODJAVA_WITH_DISCOUNT", SqlDbType.Bit, 1, oImput.ODJAVA_WITH_DISCOUNT)
            AddParameter("@SP_CHECK_AVAILABILITY", SqlDbType.Bit, 1, oImput.CHECK_AVAILABILITY)
            AddParameter("@SP_ND_STATUS_ID_AFTER_PRIMKA", SqlDbType.Int, 15, CheckInteger(oImput.STATUS_ID_ND))
            AddParameter("@SP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL", SqlDbType.Bit, 1, oImput.SET_PRM_MS_TIME_BEFORE_FIRST_BILL)
            AddParameter("@SP_RECALCULATE_NC_FROM_TOTAL", SqlDbType.Bit, 1, oImput.RECALCULATE_NC_FROM_TOTAL)
            AddParameter("@SP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA", SqlDbType.Bit, 1, oImput.HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA)
            AddParameter("@SP_IMPORT_MPC_PRIMKA", SqlDbType.Bit, 1, oImput.SP_IMPORT_MPC_PRIMKA)
            AddParameter("@SP_TEMPLATE_PATH_NARUDZBA_DOBAVLJACA", SqlDbType.NVarChar, 500, CheckString(oImput.TEMPLATE_PATH_NARUDZBA_DOBAVLJACA))
            AddParameter("@SER_SKLAD_ID_GOTOVI_PROIZVODI", SqlDbType.Int, 15, CheckInteger(oImput.SER_SKLAD_ID_GOTOVI_PROIZVODI))
            AddParameter("@SER_SKLAD_ID_REPRO_MATERIAL", SqlDbType.Int, 15, CheckInteger(oImput.SER_SKLAD_ID_REPRO_MATERIAL))
            AddParameter("@SER_SKLAD_ID_TRANZIT_PROIZVODNJA", SqlDbType.Int, 15, CheckInteger(oImput.SER_SKLAD_ID_TRANZIT_PROIZVODNJA))
            AddParameter("@SER_SKLAD_ID_KOMISIJA", SqlDbType.Int, 15, CheckInteger(oImput.SER_SKLAD_ID_KOMISIJA))
            ' The date is sent with size 8, not the 50 used for DateTime in the service order
            ' calls.
            AddParameter("@SER_DATE_IZD_REPRO", SqlDbType.DateTime, 8, CheckDate(oImput.SER_DATE_IZD_REPRO))
            AddParameter("@SP_PRINT_OTPREMNICA_PRICE", SqlDbType.Bit, 1, oImput.PRINT_OTPREMNICA_PRICE)
            AddParameter("@SP_PC_IN_OTPREMNICA_MANDATOTY", SqlDbType.Bit, 1, oImput.PC_IN_OTPREMNICA_MANDATOTY)
            AddParameter("@SP_DOCUMENT_PATH", SqlDbType.NVarChar, 500, CheckString(oImput.SP_DOCUMENT_PATH))
            AddParameter("@SP_PRINT_SIFRA", SqlDbType.Bit, 1, oImput.RM_SIFRA_ISPIS)
            ' Whatever ExecuteStoredProcedure reports is returned unchanged, and this method does
            ' not check it.
            Return ExecuteStoredProcedure()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
