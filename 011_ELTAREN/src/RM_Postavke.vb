' Loads the store settings from the database once, at construction, and exposes them as public
' fields for the rest of the program to read. The constructor fetches a table through
' DAL_DB_SKL_POSTAVKE using the global connection string, then hands its first row to SetData.
' SetData copies each column into a field through GetValue. A missing settings row stops
' construction, but a failure inside SetData is only shown to the user, so the object can still be
' created with some fields left unset.
Imports DRATATO

Public Class RM_Postavke
    Public DEFAULT_SKL_ID_ROBNO As Integer
    Public DEFAULT_SKL_ROBNO As String
    Public DEFAULT_SKL_ID_MALOPRODAJA As Integer ' sa racunima
    Public DEFAULT_SKL_MALOPRODAJA As String
    Public MARZA_CHANGE As Boolean
    Public PRICE_JED_PRODAJNI_CHANGE As Boolean
    Public USE_VALUE_LIST As Boolean
    Public ODJAVA_WITH_DISCOUNT As Boolean
    Public CHECK_AVAILABILITY As Boolean
    Public SET_PRM_MS_TIME_BEFORE_FIRST_BILL As Boolean
    Public STATUS_ID_ND As Integer
    Public STATUS_ND As String
    Public RECALCULATE_NC_FROM_TOTAL As Boolean
    Public HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA As Boolean
    Public SP_IMPORT_MPC_PRIMKA As Boolean
    Public TEMPLATE_PATH_NARUDZBA_DOBAVLJACA As String
    Public PRINT_OTPREMNICA_PRICE As Boolean
    Public PC_IN_OTPREMNICA_MANDATOTY As Boolean
    Public RM_SIFRA_ISPIS As Boolean
    Public SER_SKLAD_ID_GOTOVI_PROIZVODI As Integer
    Public SER_SKLAD_ID_REPRO_MATERIAL As Integer
    Public SER_SKLAD_ID_TRANZIT_PROIZVODNJA As Integer
    Public SER_SKLAD_ID_KOMISIJA As Integer
    Public SER_DATE_IZD_REPRO As Date
    Public SP_DOCUMENT_PATH As String
    ''' <summary>
    ''' Fields are usable only after this completes; no other code fills them.
    ''' </summary>
    Public Sub New()
        Try
            Dim rodt_team As DataTable
            Dim DAL_RM_Postavke As New DAL_DB_SKL_POSTAVKE(G_ConString)

            rodt_team = DAL_RM_Postavke.SKL_POSTAVKE_GET()
            ' Only the first row counts. Any further rows are ignored, and an empty result is
            ' treated as an error rather than leaving every field at its default.
            If rodt_team.Rows.Count > 0 Then
                Call SetData(rodt_team.Rows(0))
            Else
                Throw New Exception("NEMA POSTAVKI!")
            End If
        Catch ex As Exception
            ' Any failure, including the empty-settings case above, is rethrown to the caller with
            ' the same message, so a caller cannot get a half-built object from a database error
            ' here.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' The row is typed as Object, so column access and conversions are resolved at run time. A
    ''' wrong column name or type shows up only when this runs.
    ''' </summary>
    Sub SetData(ByVal roTeamRow As Object)
        Try
            DEFAULT_SKL_ID_MALOPRODAJA = GetValue(roTeamRow, "SP_DEFAULT_SKL_ID_MALOPRODAJA")
            DEFAULT_SKL_ID_ROBNO = GetValue(roTeamRow, "SP_DEFAULT_SKL_ID_ROBNO")
            DEFAULT_SKL_MALOPRODAJA = GetValue(roTeamRow, "SKL_NAME_MALOPRODAJA")
            DEFAULT_SKL_ROBNO = GetValue(roTeamRow, "SKL_NAME_ROBNO")
            MARZA_CHANGE = GetValue(roTeamRow, "SP_MARZA_CHANGE")
            PRICE_JED_PRODAJNI_CHANGE = GetValue(roTeamRow, "SP_PRICE_JED_PRODAJNI_CHANGE")
            USE_VALUE_LIST = GetValue(roTeamRow, "SP_USE_VALUE_LIST")
            ODJAVA_WITH_DISCOUNT = GetValue(roTeamRow, "SP_ODJAVA_WITH_DISCOUNT")
            CHECK_AVAILABILITY = GetValue(roTeamRow, "SP_CHECK_AVAILABILITY")
            STATUS_ID_ND = GetValue(roTeamRow, "SP_ND_STATUS_ID_AFTER_PRIMKA")
            STATUS_ND = GetValue(roTeamRow, "STATUS_ND_AFTER_PRIMKA")
            SET_PRM_MS_TIME_BEFORE_FIRST_BILL = GetValue(roTeamRow, "SP_SET_PRM_MS_TIME_BEFORE_FIRST_BILL")
            RECALCULATE_NC_FROM_TOTAL = GetValue(roTeamRow, "SP_RECALCULATE_NC_FROM_TOTAL")
            HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA = GetValue(roTeamRow, "SP_HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA")
            SP_IMPORT_MPC_PRIMKA = GetValue(roTeamRow, "SP_IMPORT_MPC_PRIMKA")
            TEMPLATE_PATH_NARUDZBA_DOBAVLJACA = GetValue(roTeamRow, "SP_TEMPLATE_PATH_NARUDZBA_DOBAVLJACA")
            ' These four warehouse ids go through an explicit CInt. The other fields rely on
            ' implicit conversion from whatever GetValue returns.
            SER_SKLAD_ID_GOTOVI_PROIZVODI = CInt(GetValue(roTeamRow, "SER_SKLAD_ID_GOTOVI_PROIZVODI"))
            SER_SKLAD_ID_REPRO_MATERIAL = CInt(GetValue(roTeamRow, "SER_SKLAD_ID_REPRO_MATERIAL"))
            SER_SKLAD_ID_TRANZIT_PROIZVODNJA = CInt(GetValue(roTeamRow, "SER_SKLAD_ID_TRANZIT_PROIZVODNJA")) 'SER_SKLAD_ID_GOTOVI_PROIZVODI,SER_SKLAD_ID_REPRO_MATERIAL,SER_SKLAD_ID_TRANZIT_PROIZVODNJA
            SER_SKLAD_ID_KOMISIJA = CInt(GetValue(roTeamRow, "SER_SKLAD_ID_KOMISIJA")) 'SER_SKLAD_ID_GOTOVI_PROIZVODI,SER_SKLAD_ID_REPRO_MATERIAL,SER_SKLAD_ID_TRANZIT_PROIZVODNJA,SER_SKLAD_ID_KOMISIJA
            SER_DATE_IZD_REPRO = GetValue(roTeamRow, "SER_DATE_IZD_REPRO") 'SER_SKLAD_ID_GOTOVI_PROIZVODI,SER_SKLAD_ID_REPRO_MATERIAL,SER_SKLAD_ID_TRANZIT_PROIZVODNJA,SER_SKLAD_ID_KOMISIJA,SER_DATE_IZD_REPRO
            PRINT_OTPREMNICA_PRICE = GetValue(roTeamRow, "SP_PRINT_OTPREMNICA_PRICE")
            PC_IN_OTPREMNICA_MANDATOTY = GetValue(roTeamRow, "SP_PC_IN_OTPREMNICA_MANDATOTY")
            SP_DOCUMENT_PATH = GetValue(roTeamRow, "SP_DOCUMENT_PATH")
            RM_SIFRA_ISPIS = GetValue(roTeamRow, "SP_PRINT_SIFRA")

        Catch ex As Exception
            ' The exception is reported and swallowed. Fields after the failing column keep their
            ' type defaults, for example 0, False, Nothing or the minimum Date.
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
