' Holds one incoming bill as public fields and moves it to and from the database through a
' DAL_DB_FINANCE object built on G_ConString. Refresh is the only loader: it reads the header row
' and the article rows for the current ID, and Insert and Update both end by calling it, so
' afterwards the object matches what the database stored or computed. Callers therefore set ID (or
' use the ID constructor) before any Refresh, fill the fields before Insert or Update, and need
' only ID for Delete. Every method wraps a failure in a new Exception.
Imports DRATATO

Public Class FIN_UlazniRacun
    Public ID As Int32
    Public BROJRACUNA As String
    Public DESCRIPTION As String
    Public COMPANY_ID As Int32
    Public COMPANY_NAME As String
    Public COMPANY_ADDRESS As String
    Public COMPANY_OIB As String
    Public CONTACT_ID As Guid
    Public CONTACT_NAME As String
    Public DATE_CREATED As Date
    Public DATE_DOCUMENT As Date
    Public DATE_VALUTA As Date
    Public DATE_DELIVERED As Date
    Public DATE_KNJIZENJA As Date

    Public TOTAL_VPC As Double
    Public TOTAL_PDV As Double
    Public TOTAL_MPC As Double
    Public TOTAL_MPC_EUR As Double

    ''' <summary>
    ''' Set by Refresh to the second table of the loaded DataSet, the bill's article rows. If the
    ''' bill row is not found, it keeps its earlier reference.
    ''' </summary>
    Public dtArticals As DataTable


    Public UR_ID_STORNED As Int32
    Public UR_ID_STORNED_BY As Int32
    Public UR_STORNED_BY_BROJ As String


    Public BILL_STORN_BILL_BROJ As String
    Public BILL_ID As Int32

    Public USR_ID_CREATED As Int32
    Public USER_CREATED As String
    Public USR_ID_FACTURED As Int32
    Public USER_FACTURED As String
    Public USER_FACTURED_OZNAKA As String

    Public TAX_ID_AVANS As Int32
    Public TAX_AVANS As Double

    Public PAYMENT_TYPE_ID As Int32
    Public PAYMENT_TYPE As String

    Public BILL_TYPE_ID As Int32
    Public BILL_TYPE As String

    Public URA_PLACENO As Double
    Public URA_OTVORENO As Double

    Public PDV_DTable As DataTable

    Public BROJ As Int32
    Public GODINA As Int32

    Public PARTNER_BROJ As String
    Public BILL_VRSTA_ID As Int32
    Public BILL_VRSTA As String

    Public NAZIV As String

    Public POZIV_NA_BROJ As String

    Public SKL_DOC_ID As Int32
    Public SKL_DOC_LABEL As String

    Public PRM_NABAVA_TOTAL As Double
    Public PRM_ZAV_TROS_TOTAL As Double
    Public PRM_ZAV_TROS_NO_BILL As Double
    ''' <summary>
    ''' Computed in Refresh rather than read from a column, unlike the other procurement totals
    ''' around it.
    ''' </summary>
    Public PRM_TOTAL_FOR_BILL As Double
    Public PRM_TOTAL_PN As Double

    Public PRM_COMPANY_ID As Int32

    Public SN_ID As Int32
    Public SN_LABEL As String

    Public PROFITNI_CENTAR_ID As Integer
    Public PROFITNI_CENTAR As String


    Sub Refresh()
        ' A new data access object is created on each call, so nothing is held between calls.
        Dim dbm As New DAL_DB_FINANCE(G_ConString)
        Try
            Dim ds As DataSet = dbm.ULAZNIRACUN_GetByID(ID)
            ' With no matching row, every field keeps its previous value, including ID and
            ' dtArticals, and no error is raised. This method alone cannot tell a missing bill
            ' from a loaded one.
            If ds.Tables(0).Rows.Count > 0 Then
                ID = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_ID")
                BROJRACUNA = mod_Global.GetStringValue(ds.Tables(0).Rows(0), "UR_LABEL")
                BROJ = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_BROJ")
                GODINA = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_GODINA")
                PAYMENT_TYPE_ID = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_NP_ID")
                PAYMENT_TYPE = mod_Global.GetValue(ds.Tables(0).Rows(0), "PAY_NAME")
                DESCRIPTION = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_DESCRIPTION")
                COMPANY_OIB = mod_Global.GetStringValue(ds.Tables(0).Rows(0), "COMPANY_OIB")
                COMPANY_ADDRESS = mod_Global.GetStringValue(ds.Tables(0).Rows(0), "COMPANY_ADDRESS")
                COMPANY_ID = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_COMPANY_ID")
                CONTACT_ID = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_CONTACT_ID")
                COMPANY_NAME = mod_Global.GetStringValue(ds.Tables(0).Rows(0), "COMPANY_NAME")
                CONTACT_NAME = mod_Global.GetStringValue(ds.Tables(0).Rows(0), "CONTACT_NAME")
                DATE_CREATED = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_DATE_CREATED")
                DATE_DOCUMENT = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_DATE_DOCUMENT")
                DATE_VALUTA = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_DATE_VALUTA")
                DATE_DELIVERED = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_DATE_DELIVERED")
                DATE_KNJIZENJA = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_DATE_KNJIZENJA")
                BILL_TYPE_ID = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_BT_ID")
                BILL_TYPE = mod_Global.GetValue(ds.Tables(0).Rows(0), "BT_NAME")
                TAX_ID_AVANS = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_TAX_ID_AVANS")
                TAX_AVANS = mod_Global.GetValue(ds.Tables(0).Rows(0), "TAX_VALUE")
                USR_ID_CREATED = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_USR_ID_CREATED")
                USER_CREATED = mod_Global.GetValue(ds.Tables(0).Rows(0), "USER_CREATED")
                USR_ID_FACTURED = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_USR_ID_FACTURED")
                USER_FACTURED = mod_Global.GetValue(ds.Tables(0).Rows(0), "USER_FACTURED")
                USER_FACTURED_OZNAKA = mod_Global.GetStringValue(ds.Tables(0).Rows(0), "USR_OZNAKA")
                BILL_VRSTA_ID = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_BS_ID")
                BILL_VRSTA = mod_Global.GetValue(ds.Tables(0).Rows(0), "BS_NAZIV")
                PARTNER_BROJ = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_PARTNER_BROJ")

                ' VPC i MPC --------------------
                TOTAL_VPC = mod_Global.GetValue(ds.Tables(0).Rows(0), "TOTAL_VPC")
                ' Column names differ from field names here: TOTAL_PDV comes from TOTAL_TAX, and
                ' further down URA_PLACENO comes from URA_ZATVORENO and TOTAL_MPC_EUR from
                ' UR_PRICE_EURO.
                TOTAL_PDV = mod_Global.GetValue(ds.Tables(0).Rows(0), "TOTAL_TAX")
                TOTAL_MPC = mod_Global.GetValue(ds.Tables(0).Rows(0), "TOTAL_MPC")
                '-------------------------------


                ' Plaćeno i otvoreno --------------------
                URA_PLACENO = mod_Global.GetValue(ds.Tables(0).Rows(0), "URA_ZATVORENO")
                URA_OTVORENO = mod_Global.GetValue(ds.Tables(0).Rows(0), "URA_OTVORENO")
                '-------------------------------


                SKL_DOC_ID = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_SDZ_ID")
                SKL_DOC_LABEL = mod_Global.GetValue(ds.Tables(0).Rows(0), "SDZ_LABEL")
                POZIV_NA_BROJ = mod_Global.GetStringValue(ds.Tables(0).Rows(0), "UR_POZIV_NA_BROJ")

                TOTAL_MPC_EUR = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_PRICE_EURO")

                SN_ID = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_SN_ID")
                SN_LABEL = mod_Global.GetValue(ds.Tables(0).Rows(0), "SN_LABEL")

                PROFITNI_CENTAR_ID = mod_Global.GetValue(ds.Tables(0).Rows(0), "UR_PROFITNI_CENTAR_ID")
                PROFITNI_CENTAR = mod_Global.GetValue(ds.Tables(0).Rows(0), "MT_NAZIV")

                '---------------------------------------------------------------------------------------------
                PRM_NABAVA_TOTAL = mod_Global.GetValue(ds.Tables(0).Rows(0), "PRM_NABAVA_TOTAL")
                PRM_ZAV_TROS_TOTAL = mod_Global.GetValue(ds.Tables(0).Rows(0), "PRM_ZAV_TROS_TOTAL")
                PRM_ZAV_TROS_NO_BILL = mod_Global.GetValue(ds.Tables(0).Rows(0), "PRM_ZAV_TROS_NO_BILL")
                ' This is the procurement total less the dependent costs that have no bill, for
                ' example 1000 - 150 gives 850. PRM_ZAV_TROS_TOTAL plays no part in it.
                PRM_TOTAL_FOR_BILL = PRM_NABAVA_TOTAL - PRM_ZAV_TROS_NO_BILL
                PRM_TOTAL_PN = mod_Global.GetValue(ds.Tables(0).Rows(0), "PRM_TOTAL_PN")
                PRM_COMPANY_ID = mod_Global.GetValue(ds.Tables(0).Rows(0), "SDZ_COMPANY_ID")
                '---------------------------------------------------------------------------------------------

                'Artikli
                dtArticals = ds.Tables(1)
            End If

        Catch ex As Exception
            ' Only the message and the caught exception's InnerException are passed on. The caught
            ' exception itself, with its type and stack trace, does not become the inner
            ' exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the bill at once. ID is assigned first because Refresh queries by it.
    ''' </summary>
    Sub New(ByVal iID As Int32)
        ID = iID
        Refresh()
    End Sub

    ''' <summary>
    ''' Leaves every field at its default, for building a new bill before Insert.
    ''' </summary>
    Sub New()

    End Sub

    Sub Insert()
        Dim dbm As New DAL_DB_FINANCE(G_ConString)
        Try
            ' The DAL receives the whole object and returns the new key. The key must be stored
            ' before Refresh can reload by it.
            ID = dbm.ULAZNIRACUN_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Sub Update()
        Dim dbm As New DAL_DB_FINANCE(G_ConString)
        Try
            ' The object is passed whole, so every field is sent, including unchanged ones.
            ' Refresh then replaces them with the stored values.
            dbm.ULAZNIRACUN_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Sub Delete()
        Dim dbm As New DAL_DB_FINANCE(G_ConString)
        Try
            ' A refusal comes back as a return value rather than an exception: -1 means only the
            ' last bill may be deleted, and -2 means deletion is not allowed. Any other value
            ' shows nothing. In every case the object's fields, ID included, are left as they
            ' were.
            Dim iError As Integer = dbm.ULAZNIRACUN_Delete(ID)
            If iError = -1 Then
                MessageBox.Show(GetErrorMessage("Dozvoljeno je brisanje samo zadnjeg računa!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf iError = -2 Then
                MessageBox.Show(GetErrorMessage("Nije dozvoljeno brisanje računa!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
