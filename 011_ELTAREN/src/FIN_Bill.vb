' Holds one bill's state and recomputes its totals from the article rows. The header fields, the
' fiscal fields and the DataTables for articles, advances and packaging are public fields or
' simple properties that other code fills. CheckIsBillOK reads BILL_TYPE_ID and BL_IS_PP_MARZA and
' calls one of two calculators. Each calculator walks dtArticals and writes PDV, PNP, PRICE_TOTAL
' and PRICE. So dtArticals and PP_IZNOS must be set before the call. IS_FISKAL1, IS_FISKAL2_ERN
' and IS_TRANSAKCIJSKI only read the fiscal fields, ID and PAYMENT_TYPE_FISKAL_SIGN to classify
' the bill, and they never change state.
Imports Microsoft.Reporting.WinForms
Imports System.Xml
Imports System.Net
Imports System.Data.SqlClient
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Net.Mail
Imports DRATATO
Partial Public Class FIN_Bill
    Private m_ID As Integer
    Private m_BROJRACUNA As String
    Private m_DESCRIPTION As String
    Private m_COMPANY_ID As Integer
    Private m_COMPANY_NAME As String
    Public COMPANY_ADDRESS As String
    Public COMPANY_COUNTRY As String
    Public COMPANY_OIB As String
    Private m_CONTACT_ID As Guid
    Private m_CONTACT_NAME As String
    Private m_DATE_CREATED As Date
    Private m_DATE_DOCUMENT As Date
    Private m_DATE_VALUTA As Date
    Private m_DATE_DELIVERED As Date
    Private m_IsActive As Boolean
    ''' <summary>
    ''' Net amount written by both calculators: PRICE_TOTAL minus the rounded PP_IZNOS, the tax, the
    ''' PNP share and the summed BA_PN fees, rounded to 2 places.
    ''' </summary>
    Private m_PRICE As Double
    ''' <summary>
    ''' Tax total behind the PDV property; both calculators overwrite it with the rounded sum of the
    ''' per-row tax.
    ''' </summary>
    Private m_PDV As Double
    ''' <summary>
    ''' Overwritten by both calculators with the rounded sum of each row's PNP share, which is
    ''' extracted from gross prices in the CheckIsBillOK_MP path and added on net prices in the
    ''' CheckIsBillOK_VP path.
    ''' </summary>
    Public PNP As Double
    ''' <summary>
    ''' Gross document total; it includes the rounded PP_IZNOS and, in the CheckIsBillOK_VP path,
    ''' the tax, PNP and BA_PN fees added on top of net row values.
    ''' </summary>
    Private m_PRICE_TOTAL As Double
    Private m_AVANS As Double
    Public dtZaglavlje As DataTable
    ''' <summary>
    ''' Article rows read by both calculators through mod_Global.GetValue. Only the columns named in
    ''' those loops are read, and rows are never added or removed here.
    ''' </summary>
    Private m_dtArticals As DataTable
    Private m_dtImput As DataTable
    Public dtAVANSI As DataTable
    Public dtAmbalaza As DataTable

    Public dtMonriTransactions As DataTable
    Public dtReferenceAvansi As DataTable
    Public dtOtpremnice As DataTable

    Private m_AVANS_ID As Integer
    Private m_AVANS_BROJ As String
    Private m_BL_ID_STORNED As Integer
    Private m_BL_ID_STORNED_BY As Integer
    Private m_BL_STORNED_BY_BROJ As String
    Public BILL_STORN_BILL_BROJ As String
    Public BILL_STORN_BILL_DATE As Date
    Private m_BILL_ID As Integer
    Private m_USR_ID_CREATED As Integer
    Private m_USER_CREATED As String
    Private m_USR_ID_FACTURED As Integer
    Private m_USER_FACTURED As String
    Public USER_FACTURED_OZNAKA As String
    Public USER_FACTURED_OIB As String
    Public USER_FACTURED_MAIL As String
    Private m_TAX_ID_AVANS As Integer
    Private m_TAX_AVANS As Double
    Private m_OFFER_LABEL As String
    Private m_OFFER_ID As Integer
    Private m_SO_LABEL As String
    Private m_SO_ID As Integer
    Public SO_DATE_DOCUMENT As Date
    Public Property SO_PARTNER_NARUDZBA_BR As String
    Private m_PAYMENT_TYPE_ID As Integer
    Private m_PAYMENT_TYPE As String
    ''' <summary>
    ''' CheckIsBillOK picks the calculation from this value: 7 and 8 go to CheckIsBillOK_MP, 11 goes
    ''' to CheckIsBillOK_VP, and any other value is rewritten to 7.
    ''' </summary>
    Private m_BILL_TYPE_ID As Integer
    Private m_BILL_TYPE As String
    Private m_BILL_PLACENO As Double
    Private m_BILL_OTVORENO As Double

    Public SERVICE_NALOG_LABEL As String
    Public SERVICE_NALOG_ID As Integer

    Public BROJ As Integer
    Public GODINA As Integer
    ' ======================================================================================================
    ' ISPIS ZA SKLADISTE, AKO POSTOJI
    Public SKLADISTE_ID As Integer
    Public SKLADISTE As String

    Public BL_NP1_ID As Integer
    Public BL_NP1_NAZIV As String
    Public BL_TOTAL1 As Double
    Public BL_NP2_ID As Integer
    Public BL_NP2_NAZIV As String
    Public BL_TOTAL2 As Double
    Public BL_NP3_ID As Integer
    Public BL_NP3_NAZIV As String
    Public BL_TOTAL3 As Double
    Public OTPREMNICA_ID As Integer
    Public OTPREMNICA_LABEL As String
    Public PROFITNI_CENTAR_ID As Integer
    Public PROFITNI_CENTAR As String
    Public BL_FIS_LEVEL As Integer
    Public BL_FIS_CUST_OIB As String
    Public BL_FIS_CUST_USAGETYPECODE As Integer


    Public Fisk_uuid As String
    Public Fisk_ozn_pos_pros As String
    Public Fisk_ozn_nap_uredaja As String
    Public Fisk_ozn_pos_pros_ID As Integer
    Public Fisk_ozn_nap_uredaja_ID As Integer

    Public Fisk_fis_paragon_broj As String
    Public Fisk_zastitni_kod As String
    Public BL_FIS_NAPOJNICA_TOTAL As Double
    Public BL_FIS_NAPOJNICA_DATE As Date
    Public BL_FIS_NAPOJNICA_UUID As String
    Public BL_FIS_NAPOJNICA_IS_FISCALIZED As Boolean
    Public BL_NAPOJNICA_PAY_ID As Integer
    Public NAPOJNICA_PAY As String
    Public NAPOJNICA_PAYTYPE_FISKAL_SIGN As String

    Public Property BL_PARTNER_NARUDZBA_BR As String
    Public BL_FISK2_PROCES As String
    Public BL_GLN As String
    Public BL_UGOVOR As String
    Public BL_PROJEKT As String
    Public BL_OTPREMNICA As String

    Public BL_ID_PAIDBYAVANS As Integer
    Public BILL_PAID_BY_AVANS As String

    Public BL_FISK2_IS_EXEPTION As Integer

    Public Fisk_fis_np As String
    Public Fisk_total As Double

    Public Fisk_sljednost As String
    Public Fisk_naknadna_dostava As Boolean
    Public Fisk_fis_vrijeme_slanja As Date
    Public Fisk_fis_jir As String
    Public Fisk_fis_vrijeme_obrade As Date
    Public Fisk_greska As String
    Public PP_PERCENTAGE As Double
    Public PP_OSNOVICA As Double
    ''' <summary>
    ''' Rounded to 2 places, added to the document total, then subtracted again when PRICE is
    ''' derived, so it shows up in PRICE_TOTAL but never in PRICE.
    ''' </summary>
    Public PP_IZNOS As Double

    Public XML_zahtjev As XmlDocument
    Public XML_zahtjev_potpisani As XmlDocument
    Public XML_zahtjev_with_SOAP As XmlDocument
    Public XML_result As XmlDocument


    Public PAYMENT_TYPE_NEED_FISKAL As Boolean
    ''' <summary>
    ''' Compared with "T" by IS_FISKAL1 and IS_TRANSAKCIJSKI, so for a saved bill (ID &gt; 0) the
    ''' two checks split on this sign.
    ''' </summary>
    Public PAYMENT_TYPE_FISKAL_SIGN As String

    Public MEM_ID As Integer
    Public MEM_IDENTIFICATION As String
    Public REZERVACIJA As String
    Public REZERVACIJA_ID As Integer
    Public POZIV_NA_BROJ As String

    Public BL_DESC_NO_PRINT As String

    Public BS_ISPIS As String
    Public Property BS_ID As Integer

    ''' <summary>
    ''' When True, CheckIsBillOK takes the CheckIsBillOK_MP path whatever BILL_TYPE_ID holds.
    ''' CheckIsBillOK_MP clears it, and CheckIsBillOK_VP sets it when a row has a purchase price but
    ''' never resets it to False.
    ''' </summary>
    Public Property BL_IS_PP_MARZA As Boolean
    Public BL_PP_MARZA_TOTAL_IZNOS As Double
    Public BL_PP_MARZA_TOTAL_NABAVA As Double
    Public BL_EUR_TECAJ As Double
    Private m_XMP_PATH As String
    Public PLATITELJ_LONG As String
    Public BL_VERSION As Integer

    Public PP_NAZIV As String
    Public PP_ADR_ULICA As String
    Public PP_ADR_NASELJE As String

    ''' <summary>
    ''' A non-empty value is all IS_FISKAL2_ERN checks.
    ''' </summary>
    Public BL_FISK2_ID As String
    Public BL_FISK2_DATE As Date
    Public BL_FISK2_STATUS As String
    Public BL_FISK2_ID_POREZNA_EVID_DOC As String

    Public PDV_DTable As DataTable
    Public PNP_DTable As DataTable
    Public OSLOBODJENJA_DTable As DataTable
    Public PN_IZNOS As Double
    Public POPUST As Double
    Public Property BILL_OTVORENO() As Double
        Get
            Return m_BILL_OTVORENO
        End Get
        Set(ByVal value As Double)
            m_BILL_OTVORENO = value
        End Set
    End Property
    Public Property BILL_PLACENO() As Double
        Get
            Return m_BILL_PLACENO
        End Get
        Set(ByVal value As Double)
            m_BILL_PLACENO = value
        End Set
    End Property
    Public Property BILL_TYPE() As String
        Get
            Return m_BILL_TYPE
        End Get
        Set(ByVal value As String)
            m_BILL_TYPE = value
        End Set
    End Property
    Public Property BILL_TYPE_ID() As Integer
        Get
            Return m_BILL_TYPE_ID
        End Get
        Set(ByVal value As Integer)
            m_BILL_TYPE_ID = value
        End Set
    End Property
    Public Property PAYMENT_TYPE() As String
        Get
            Return m_PAYMENT_TYPE
        End Get
        Set(ByVal value As String)
            m_PAYMENT_TYPE = value
        End Set
    End Property
    Public Property PAYMENT_TYPE_ID() As Integer
        Get
            Return m_PAYMENT_TYPE_ID
        End Get
        Set(ByVal value As Integer)
            m_PAYMENT_TYPE_ID = value
        End Set
    End Property
    Public Property SO_LABEL() As String
        Get
            Return m_SO_LABEL
        End Get
        Set(ByVal value As String)
            m_SO_LABEL = value
        End Set
    End Property
    Public Property SO_ID() As Integer
        Get
            Return m_SO_ID
        End Get
        Set(ByVal value As Integer)
            m_SO_ID = value
        End Set
    End Property
    Public Property TAX_AVANS() As Double
        Get
            Return m_TAX_AVANS
        End Get
        Set(ByVal value As Double)
            m_TAX_AVANS = value
        End Set
    End Property
    Public Property TAX_ID_AVANS() As Integer
        Get
            Return m_TAX_ID_AVANS
        End Get
        Set(ByVal value As Integer)
            m_TAX_ID_AVANS = value
        End Set
    End Property
    Public Property USER_FACTURED() As String
        Get
            Return m_USER_FACTURED
        End Get
        Set(ByVal value As String)
            m_USER_FACTURED = value
        End Set
    End Property
    Public Property USR_ID_FACTURED() As Integer
        Get
            Return m_USR_ID_FACTURED
        End Get
        Set(ByVal value As Integer)
            m_USR_ID_FACTURED = value
        End Set
    End Property

    Public Property BROJRACUNA() As String
        Get
            Return m_BROJRACUNA
        End Get
        Set(ByVal value As String)
            m_BROJRACUNA = value
        End Set
    End Property

    Public Property dtImput() As DataTable
        Get
            Return m_dtImput
        End Get
        Set(ByVal value As DataTable)
            m_dtImput = value
        End Set
    End Property

    Public Property USER_CREATED() As String
        Get
            Return m_USER_CREATED
        End Get
        Set(ByVal value As String)
            m_USER_CREATED = value
        End Set
    End Property
    Public Property USR_ID_CREATED() As Integer
        Get
            Return m_USR_ID_CREATED
        End Get
        Set(ByVal value As Integer)
            m_USR_ID_CREATED = value
        End Set
    End Property
    Public Property BILL_STORNED_BY_BROJ() As String
        Get
            Return m_BL_STORNED_BY_BROJ
        End Get
        Set(ByVal value As String)
            m_BL_STORNED_BY_BROJ = value
        End Set
    End Property
    ''' <summary>
    ''' Wraps m_BL_ID_STORNED_BY even though the property name is spelled differently from the
    ''' field.
    ''' </summary>
    Public Property BILLL_ID_STORNED_BY() As Integer
        Get
            Return m_BL_ID_STORNED_BY
        End Get
        Set(ByVal value As Integer)
            m_BL_ID_STORNED_BY = value
        End Set
    End Property
    Public Property BILLL_ID_STORNED() As Integer
        Get
            Return m_BL_ID_STORNED
        End Get
        Set(ByVal value As Integer)
            m_BL_ID_STORNED = value
        End Set
    End Property
    Public Property AVANS_BROJ() As String
        Get
            Return m_AVANS_BROJ
        End Get
        Set(ByVal value As String)
            m_AVANS_BROJ = value
        End Set
    End Property
    Public Property AVANS_ID() As Integer
        Get
            Return m_AVANS_ID
        End Get
        Set(ByVal value As Integer)
            m_AVANS_ID = value
        End Set
    End Property
    Public Property OFFER_LABEL() As String
        Get
            Return m_OFFER_LABEL
        End Get
        Set(ByVal value As String)
            m_OFFER_LABEL = value
        End Set
    End Property
    Public Property COMPANY_NAME() As String
        Get
            Return m_COMPANY_NAME
        End Get
        Set(ByVal value As String)
            m_COMPANY_NAME = value
        End Set
    End Property
    Public Property COMPANY_ID() As Integer
        Get
            Return m_COMPANY_ID
        End Get
        Set(ByVal value As Integer)
            m_COMPANY_ID = value
        End Set
    End Property

    Public Property CONTACT_NAME() As String
        Get
            Return m_CONTACT_NAME
        End Get
        Set(ByVal value As String)
            m_CONTACT_NAME = value
        End Set
    End Property
    Public Property CONTACT_ID() As Guid
        Get
            Return m_CONTACT_ID
        End Get
        Set(ByVal value As Guid)
            m_CONTACT_ID = value
        End Set
    End Property

    Public Property PRICE() As Double
        Get
            Return m_PRICE
        End Get
        Set(ByVal value As Double)
            m_PRICE = value
        End Set
    End Property

    Public Property AVANS() As Double
        Get
            Return m_AVANS
        End Get
        Set(ByVal value As Double)
            m_AVANS = value
        End Set
    End Property
    Public Property PDV() As Double
        Get
            Return m_PDV
        End Get
        Set(ByVal value As Double)
            m_PDV = value
        End Set
    End Property
    ''' <summary>
    ''' Written by both calculators, so a value set here by hand is replaced the next time
    ''' CheckIsBillOK runs.
    ''' </summary>
    Public Property PRICE_TOTAL() As Double
        Get
            Return m_PRICE_TOTAL
        End Get
        Set(ByVal value As Double)
            m_PRICE_TOTAL = value
        End Set
    End Property
    Public Property IsActive() As Boolean
        Get
            Return m_IsActive
        End Get
        Set(ByVal Value As Boolean)
            m_IsActive = Value
        End Set
    End Property
    Public Property dtArticals() As DataTable
        Get
            Return m_dtArticals
        End Get
        Set(ByVal value As DataTable)
            m_dtArticals = value
        End Set
    End Property
    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal value As Integer)
            m_ID = value
        End Set
    End Property
    Public Property OFFER_ID() As Integer
        Get
            Return m_OFFER_ID
        End Get
        Set(ByVal value As Integer)
            m_OFFER_ID = value
        End Set
    End Property
    Public Property DESCRIPTION() As String
        Get
            Return m_DESCRIPTION
        End Get
        Set(ByVal value As String)
            m_DESCRIPTION = value
        End Set
    End Property

    Public Property DATE_DELIVERED() As Date
        Get
            Return m_DATE_DELIVERED
        End Get
        Set(ByVal value As Date)
            m_DATE_DELIVERED = value
        End Set
    End Property

    Public Property DATE_CREATED() As Date
        Get
            Return m_DATE_CREATED
        End Get
        Set(ByVal value As Date)
            m_DATE_CREATED = value
        End Set
    End Property
    Public Property DATE_DOCUMENT() As Date
        Get
            Return m_DATE_DOCUMENT
        End Get
        Set(ByVal value As Date)
            m_DATE_DOCUMENT = value
        End Set
    End Property
    Public Property DATE_VALUTA() As Date
        Get
            Return m_DATE_VALUTA
        End Get
        Set(ByVal value As Date)
            m_DATE_VALUTA = value
        End Set
    End Property
    ''' <summary>
    ''' Routes the bill to one of the two calculators. An unknown type is set to 7 and the method
    ''' calls itself. The recursion stops after one extra call because 7 then matches the first
    ''' branch.
    ''' </summary>
    Sub CheckIsBillOK()
        Try
            If Me.BILL_TYPE_ID = 7 Or Me.BILL_TYPE_ID = 8 Or Me.BL_IS_PP_MARZA = True Then
                Me.CheckIsBillOK_MP()
            ElseIf Me.BILL_TYPE_ID = 11 Then
                Me.CheckIsBillOK_VP()
            Else
                Me.BILL_TYPE_ID = 7
                Me.CheckIsBillOK()
            End If
        Catch ex As Exception
            ' Errors are only shown to the user and are not rethrown, so callers continue with
            ' whatever totals the bill already held.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Treats BA_MPC_WITH_DISCOUNT as a gross price that already includes tax, so tax and PNP are
    ''' extracted from it instead of added. Each row is rounded to 2 places before it is summed. The
    ''' member totals are assigned only after the loop finishes, so a failure inside the loop leaves
    ''' the previous totals in place.
    ''' </summary>
    Sub CheckIsBillOK_MP()
        Try
            ' Forces the type to 7 even when the bill arrived here as type 8 or with the margin
            ' flag set.
            Me.BILL_TYPE_ID = 7
            ' The flag is copied and then cleared. The rest of this call uses the copy, but after
            ' it returns BL_IS_PP_MARZA is False, so a later CheckIsBillOK on the same bill
            ' computes regular tax instead of margin tax.
            Dim IS_PP_MARZA As Boolean = Me.BL_IS_PP_MARZA
            Me.BL_IS_PP_MARZA = False
            Dim BL_VRIJEDNOST_DOKUMENTA As Double = 0
            Dim BL_PP_MARZA_IZNOS_DOKUMENTA As Double = 0
            Dim BL_NAKNADA_MARZA_IZNOS_DOKUMENTA As Double = 0
            Dim BL_VRIJEDNOST_DOKUMENTA_BEZ_MARZA As Double = 0
            Dim BL_EKO_NAKNADA As Double = 0
            For i As Integer = 0 To dtArticals.Rows.Count - 1
                Dim BA_PN_ As Double = mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_PN")
                ' Line value = discounted gross price × count, rounded per row. For example, 125 ×
                ' 2 gives 250.00.
                BL_VRIJEDNOST_DOKUMENTA += mod_Functions.RoundDecimal((mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_MPC_WITH_DISCOUNT") * mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_COUNT")), 2)
                If IS_PP_MARZA = True Then
                    ' In margin mode, tax is charged only on the part of the price above purchase
                    ' price plus BA_PN. A row sold at or below that amount adds no tax. Example:
                    ' price 125, purchase 100, BA_PN 0, count 1, TAX_VALUE 25 gives (25 × 25) /
                    ' 125 = 5.00.
                    If mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_MPC_WITH_DISCOUNT") > mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_PP_MARZA_NABAVNA_CIJENA") + BA_PN_ Then
                        BL_PP_MARZA_IZNOS_DOKUMENTA += mod_Functions.RoundDecimal((mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_COUNT") * (mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_MPC_WITH_DISCOUNT") - mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_PP_MARZA_NABAVNA_CIJENA") - BA_PN_) * mod_Global.GetValue(Me.dtArticals.Rows(i), "TAX_VALUE")) / (mod_Global.GetValue(Me.dtArticals.Rows(i), "TAX_VALUE") + 100), 2)
                    End If
                Else
                    ' In regular mode, tax is pulled out of MPC_RABAT less BA_PN, and the divisor
                    ' also includes PNP so that tax and PNP split the gross amount. Example:
                    ' MPC_RABAT 130, BA_PN 0, TAX_VALUE 25, PNP 5, count 1 gives 130 × 25 / 130 =
                    ' 25.00 tax.
                    BL_PP_MARZA_IZNOS_DOKUMENTA += mod_Functions.RoundDecimal((mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_COUNT") * (mod_Global.GetValue(Me.dtArticals.Rows(i), "MPC_RABAT") - BA_PN_) * mod_Global.GetValue(Me.dtArticals.Rows(i), "TAX_VALUE")) / (mod_Global.GetValue(Me.dtArticals.Rows(i), "TAX_VALUE") + mod_Global.GetValue(Me.dtArticals.Rows(i), "PNP") + 100), 2)
                    ' Uses the same divisor as the tax, so with the numbers above the PNP share is
                    ' 130 × 5 / 130 = 5.00.
                    BL_NAKNADA_MARZA_IZNOS_DOKUMENTA += mod_Functions.RoundDecimal((mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_COUNT") * (mod_Global.GetValue(Me.dtArticals.Rows(i), "MPC_RABAT") - BA_PN_) * mod_Global.GetValue(Me.dtArticals.Rows(i), "PNP")) / (mod_Global.GetValue(Me.dtArticals.Rows(i), "TAX_VALUE") + mod_Global.GetValue(Me.dtArticals.Rows(i), "PNP") + 100), 2)
                End If
                BL_VRIJEDNOST_DOKUMENTA_BEZ_MARZA += mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_COUNT") * (mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_MPC") - mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_MPC_WITH_DISCOUNT"))
                ' BA_PN × count is summed unrounded. The result is not added to the total, because
                ' it is already inside the gross price, but it is subtracted when PRICE is
                ' derived.
                BL_EKO_NAKNADA += BA_PN_ * mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_COUNT")
            Next

            ' The sums are rounded again because each row was already rounded and floating-point
            ' addition can leave tiny residues.
            BL_PP_MARZA_IZNOS_DOKUMENTA = mod_Functions.RoundDecimal(BL_PP_MARZA_IZNOS_DOKUMENTA, 2)
            BL_NAKNADA_MARZA_IZNOS_DOKUMENTA = mod_Functions.RoundDecimal(BL_NAKNADA_MARZA_IZNOS_DOKUMENTA, 2)
            BL_VRIJEDNOST_DOKUMENTA = mod_Functions.RoundDecimal(BL_VRIJEDNOST_DOKUMENTA, 2)
            BL_VRIJEDNOST_DOKUMENTA += mod_Functions.RoundDecimal(Me.PP_IZNOS, 2)
            BL_VRIJEDNOST_DOKUMENTA_BEZ_MARZA = mod_Functions.RoundDecimal(BL_VRIJEDNOST_DOKUMENTA_BEZ_MARZA, 2)
            Me.PDV = BL_PP_MARZA_IZNOS_DOKUMENTA
            Me.PNP = BL_NAKNADA_MARZA_IZNOS_DOKUMENTA
            Me.PRICE_TOTAL = BL_VRIJEDNOST_DOKUMENTA
            ' With the regular example (total 130.00, PP_IZNOS 0, tax 25.00, PNP 5.00, fees 0),
            ' PRICE = 130 − 0 − 25 − 5 − 0 = 100.00.
            Me.PRICE = mod_Functions.RoundDecimal(BL_VRIJEDNOST_DOKUMENTA - mod_Functions.RoundDecimal(Me.PP_IZNOS, 2) - BL_PP_MARZA_IZNOS_DOKUMENTA - BL_NAKNADA_MARZA_IZNOS_DOKUMENTA - BL_EKO_NAKNADA, 2)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Treats BA_PRICE as a net price, applies the percentage discount, and adds tax, PNP, BA_PN
    ''' fees and PP_IZNOS on top. Rows are not rounded here; only the sums are rounded after the
    ''' loop. Like CheckIsBillOK_MP, it assigns the members only at the end.
    ''' </summary>
    Sub CheckIsBillOK_VP()
        Try
            Me.BILL_TYPE_ID = 11
            Dim BL_VRIJEDNOST_DOKUMENTA As Double = 0
            Dim BL_PP_MARZA_IZNOS_DOKUMENTA As Double = 0
            Dim BL_NAKNADA_MARZA_IZNOS_DOKUMENTA As Double = 0
            Dim BL_VRIJEDNOST_DOKUMENTA_BEZ_MARZA As Double = 0
            Dim BL_EKO_NAKNADA As Double = 0
            For i As Integer = 0 To Me.dtArticals.Rows.Count - 1
                Dim rowTotal As Double
                ' Net row value = (price − price × discount / 100) × count. For example, BA_PRICE
                ' 100, BA_DISCOUNT 10 and BA_COUNT 2 give 180.
                rowTotal = (mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_PRICE") - ((mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_PRICE") * mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_DISCOUNT")) / 100)) * mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_COUNT")
                BL_VRIJEDNOST_DOKUMENTA += rowTotal
                ' A row with a positive purchase price marks the whole bill as margin and adds no
                ' tax or PNP, but its net value still counts toward the total.
                If mod_Global.GetValue(Me.dtArticals.Rows(i), "PP_MARZA_NABAVNA_CIJENA") > 0 Then
                    BL_IS_PP_MARZA = True
                Else
                    ' Tax is added on the net value. With rowTotal 180 and TAX_VALUE 25, this adds
                    ' 45.
                    BL_PP_MARZA_IZNOS_DOKUMENTA += ((rowTotal * mod_Global.GetValue(Me.dtArticals.Rows(i), "TAX_VALUE")) / 100)
                    ' PNP is added on the net value using the row's TAX_PNP_VALUE percentage,
                    ' rather than the PNP column that the CheckIsBillOK_MP path reads.
                    BL_NAKNADA_MARZA_IZNOS_DOKUMENTA += ((rowTotal * mod_Global.GetValue(Me.dtArticals.Rows(i), "TAX_PNP_VALUE")) / 100)
                End If
                BL_VRIJEDNOST_DOKUMENTA_BEZ_MARZA += mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_COUNT") * (mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_MPC") - mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_MPC_WITH_DISCOUNT"))
                BL_EKO_NAKNADA += mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_PN") * mod_Global.GetValue(Me.dtArticals.Rows(i), "BA_COUNT")
            Next
            BL_PP_MARZA_IZNOS_DOKUMENTA = mod_Functions.RoundDecimal(BL_PP_MARZA_IZNOS_DOKUMENTA, 2)
            BL_NAKNADA_MARZA_IZNOS_DOKUMENTA = mod_Functions.RoundDecimal(BL_NAKNADA_MARZA_IZNOS_DOKUMENTA, 2)
            BL_VRIJEDNOST_DOKUMENTA = mod_Functions.RoundDecimal(BL_VRIJEDNOST_DOKUMENTA, 2)
            ' The gross total is built up from the net value. Continuing the example with zero
            ' PNP, fees and PP_IZNOS, the total is 180 + 45 = 225.00. BL_EKO_NAKNADA is added
            ' unrounded, so PRICE_TOTAL can carry more than 2 decimals when BA_PN does.
            BL_VRIJEDNOST_DOKUMENTA = BL_VRIJEDNOST_DOKUMENTA + BL_PP_MARZA_IZNOS_DOKUMENTA + BL_NAKNADA_MARZA_IZNOS_DOKUMENTA + BL_EKO_NAKNADA + mod_Functions.RoundDecimal(Me.PP_IZNOS, 2)
            BL_VRIJEDNOST_DOKUMENTA_BEZ_MARZA = mod_Functions.RoundDecimal(BL_VRIJEDNOST_DOKUMENTA_BEZ_MARZA, 2)
            Me.PDV = BL_PP_MARZA_IZNOS_DOKUMENTA
            Me.PNP = BL_NAKNADA_MARZA_IZNOS_DOKUMENTA
            Me.PRICE_TOTAL = BL_VRIJEDNOST_DOKUMENTA
            ' Subtracting what was just added returns the rounded net sum, which is 225 − 45 =
            ' 180.00 in the example.
            Me.PRICE = mod_Functions.RoundDecimal(BL_VRIJEDNOST_DOKUMENTA - mod_Functions.RoundDecimal(Me.PP_IZNOS, 2) - BL_PP_MARZA_IZNOS_DOKUMENTA - BL_NAKNADA_MARZA_IZNOS_DOKUMENTA - BL_EKO_NAKNADA, 2)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' True when a fiscal identifier or protective code is already present. It is also true when
    ''' the bill is saved, the local setting forbids editing unfiscalized bills, and the payment
    ''' sign is not "T". Because VB And/Or evaluate both sides, every operand is read. Any exception
    ''' is swallowed and the result is False.
    ''' </summary>
    Public Function IS_FISKAL1() As Boolean
        Dim RET As Boolean = False
        Try
            ' VB string comparison treats Nothing as "", so unset fields count as empty here.
            If Fisk_fis_jir <> "" Or Fisk_zastitni_kod <> "" Then
                Return True
            End If
            If Me.ID > 0 And Not mod_Global.G_Postavke_LOCAL.ALLOW_CHANGE_NOT_FISKALIZED_BILL And Me.PAYMENT_TYPE_FISKAL_SIGN <> "T" Then
                Return True
            End If
        Catch ex As Exception

        End Try
        Return RET
    End Function
    ''' <summary>
    ''' True only when BL_FISK2_ID is non-empty, with Nothing counted as empty. Otherwise, or on an
    ''' exception, the result is False.
    ''' </summary>
    Function IS_FISKAL2_ERN() As Boolean
        Dim RET As Boolean = False
        Try
            If BL_FISK2_ID <> "" Then
                Return True
            End If
        Catch ex As Exception

        End Try
        Return RET
    End Function

    ''' <summary>
    ''' True only for a saved bill (ID &gt; 0) whose payment sign is "T", which is the case the
    ''' second condition of IS_FISKAL1 leaves out.
    ''' </summary>
    Function IS_TRANSAKCIJSKI() As Boolean
        Dim RET As Boolean = False
        Try
            If Me.ID > 0 And Me.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
                Return True
            End If
        Catch ex As Exception

        End Try
        Return RET
    End Function
    Dim _FRM_PROGRESS_ROTOR As frm_HELP_PROGRES_ROTOR


    Public m_SEND_MESSAGE As String


    Private m_ATTACHMENT_DATA As DataTable
    Public m_SEND_OK As Boolean
    Private _RESPONSE As HttpWebResponse


End Class
