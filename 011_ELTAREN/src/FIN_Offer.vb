' Models a single offer: it loads the header and line items from the finance data layer, writes
' changes back, and derives totals, VAT and consumption-tax recaps, payment-barcode text and an
' SMS notification. Refresh is the hub. The constructor with an ID, and also Insert, Update,
' UpdateTecaj and Reserve, all call it after their database call so the object mirrors the stored
' row. The tax recaps read the line table that Refresh fills (dtArticals) or the editing input
' table (dtImput). Each rebuilds the shared PDV_DTable and PNP_DTable from scratch, along with the
' PN_IZNOS and margin accumulators. Get_TOTAL_MPC and Get_2D_BARCODE_TXT therefore depend on a
' prior Refresh.
Imports DRATATO

#Region "Ponuda"
Public Class FIN_Offer
    Private m_ID As Integer
    Private m_NAME As String
    Private m_DESCRIPTION As String
    ''' <summary>
    ''' Filled by Refresh from the OFF_DESC_NO_PRINT column; it is a public field rather than a
    ''' property, so the same value is also reachable by direct assignment.
    ''' </summary>
    Public DESCRIPTION_INTERN As String
    Private m_COMPANY_ID As Integer
    Private m_COMPANY_NAME As String
    Private m_CONTACT_ID As Guid
    Private m_CONTACT_NAME As String
    Private m_DATE_CREATED As Date
    Private m_DATE_DOCUMENT As Date
    Private m_DATE_VALID As Date
    Private m_IsActive As Boolean
    Private m_PRICE As Double
    Private m_PDV As Double
    Private m_PRICE_TOTAL As Double
    Private m_AVANS As Double
    ''' <summary>
    ''' Line-item rows of the offer, taken from the second table returned by the load query; the
    ''' recap and total methods read columns such as OA_COUNT, OA_PRICE, OA_DISCOUNT, OA_PN and
    ''' TAX_VALUE from it.
    ''' </summary>
    Private m_dtArticals As DataTable
    ''' <summary>
    ''' Header table (first result table) kept from the last Refresh, so callers can bind to the raw
    ''' row rather than to the mapped fields.
    ''' </summary>
    Public dtZaglavlje As DataTable
    ''' <summary>
    ''' Rows being edited, with their own column names (QUANTITY, PRICE, RABAT, MPC_RABAT, PDV, PNP,
    ''' ART_PN, DELETED); only RekapitulacijaPoreza_EDIT_MODE reads it.
    ''' </summary>
    Private m_dtImput As DataTable
    Private m_OFFER_LABEL As String
    Private m_AVANS_ID As Integer
    Private m_AVANS_BROJ As String
    Private m_SO_ID As Integer
    Private m_SO_BROJ As String
    Private m_BILL_ID As Integer
    Private m_BILL_BROJ As String
    Private m_USR_ID_CREATED As Integer
    Private m_USER_CREATED As String
    Public SERVICE_NALOG_LABEL As String
    Public SERVICE_NALOG_ID As Integer
    Public USER_CREATED_OZNAKA As String
    Public SKLADISTE As String
    Public SKLADISTE_ID As Integer
    Public IS_RESERVED As Boolean
    Public PP_PERCENTAGE As Double
    Public PP_OSNOVICA As Double
    Public PP_IZNOS As Double
    Public MV_TYPE_ID As Integer
    Public UPIT_LABEL As String
    Public UPIT_ID As Guid
    Public OFF_EUR_TECAJ As Double
    Public PLATITELJ_LONG As String
    Public MPC_TOTAL As Double
    Public BROJ As Integer
#Region "OBRACUN POREZA"
    ''' <summary>
    ''' Output of the recap methods: one row per distinct tax rate with summed amount and base.
    ''' PN_IZNOS, POPUST and the PP_MARZA totals below are accumulators that those same methods
    ''' reset to zero and refill on every run.
    ''' </summary>
    Public PDV_DTable As DataTable
    Public PNP_DTable As DataTable
    ''ZA UNOS
    Public PN_IZNOS As Double
    Public POPUST As Double
    Public IS_PP_MARZA As Boolean
    Public PP_MARZA_TOTAL_IZNOS As Double
    Public PP_MARZA_TOTAL_NABAVA As Double
#End Region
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
    Public Property SO_BROJ() As String
        Get
            Return m_SO_BROJ
        End Get
        Set(ByVal value As String)
            m_SO_BROJ = value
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
    Public Property BILL_BROJ() As String
        Get
            Return m_BILL_BROJ
        End Get
        Set(ByVal value As String)
            m_BILL_BROJ = value
        End Set
    End Property
    Public Property BILL_ID() As Integer
        Get
            Return m_BILL_ID
        End Get
        Set(ByVal value As Integer)
            m_BILL_ID = value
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
    Public Property CONTACT_ID() As System.Guid
        Get
            Return m_CONTACT_ID
        End Get
        Set(ByVal value As System.Guid)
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
        Set(ByVal value As Boolean)
            m_IsActive = value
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
    Public Property NAME() As String
        Get
            Return m_NAME
        End Get
        Set(ByVal value As String)
            m_NAME = value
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
    Public Property DATE_VALID() As Date
        Get
            Return m_DATE_VALID
        End Get
        Set(ByVal value As Date)
            m_DATE_VALID = value
        End Set
    End Property
    ''' <summary>
    ''' Replaces at most one placeholder per call: the checks run in the order OFF_LABEL, dd, MM,
    ''' yyyy, HH, mm and stop at the first one found in the input, so a string with both "dd" and
    ''' "MM" only gets the day substituted. Date parts come from the current clock, not from the
    ''' offer dates, and are not zero-padded (day 5 gives "5").
    ''' </summary>
    Public Function FillBookmarks(inStr As String) As String
        Dim s As String = inStr
        Try
            If inStr.Contains("OFF_LABEL") Then
                s = s.Replace("OFF_LABEL", OFFER_LABEL)
            ElseIf inStr.Contains("dd") Then
                s = s.Replace("dd", Now.Day.ToString())
            ElseIf inStr.Contains("MM") Then
                s = s.Replace("MM", Now.Month.ToString())
            ElseIf inStr.Contains("yyyy") Then
                s = s.Replace("yyyy", Now.Year.ToString())
            ElseIf inStr.Contains("HH") Then
                s = s.Replace("HH", Now.Hour.ToString())
            ElseIf inStr.Contains("mm") Then
                s = s.Replace("mm", Now.Minute.ToString())
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        Return s
    End Function
    ''' <summary>
    ''' Returns the first non-empty address in this priority: contact's main email, contact's
    ''' alternative email, then company email. An empty string comes back when neither ID is set,
    ''' when nothing is filled in, or when loading either record throws.
    ''' </summary>
    Public Function GetOfferMail() As String
        Dim retVal As String = ""
        Try
            ' Guid.Empty marks "no contact"; company ID 0 likewise marks "no company" below.
            If Not Me.CONTACT_ID.Equals(Guid.Empty) Then
                Dim ocontact As New BASE_Contact(Me.CONTACT_ID)
                If ocontact.Email <> "" Then
                    Return ocontact.Email
                ElseIf ocontact.EmailAlternative <> "" Then
                    Return ocontact.EmailAlternative
                End If
            End If

            If Not Me.COMPANY_ID = 0 Then
                Dim ocompany As New BASE_Company(Me.COMPANY_ID, "")
                If ocompany.EMAIL <> "" Then
                    Return ocompany.EMAIL
                End If
            End If
        Catch ex As Exception
        End Try
        Return retVal
    End Function
    ''' <summary>
    ''' Builds the SMS text from the configured offer template, picks the recipient's mobile number,
    ''' and submits the message through the SMS web-service proxy. It returns True only when the
    ''' service answers with INFO_VALID 777. Each failure path shows a message box and returns
    ''' False.
    ''' </summary>
    Public Function SEND_SMS() As Boolean
        Dim retVal As Boolean = False
        Try
            Dim strSMS As String = G_Postavke_DB.SMS_PONUDA
            Dim contName As String
            Dim phoneNumber As String = Nothing
            Dim CONTACT_LONG_NAME As String = Nothing
            Dim _POSL_PROS As FIS_PoslovniProstor = Nothing
            Dim cl As Hashtable = Nothing
            If strSMS <> "" Then
                ' An offer with neither a contact nor a company has no one to text, so it is
                ' rejected before any record is loaded.
                If Me.CONTACT_ID.Equals(Guid.Empty) And Me.COMPANY_ID = 0 Then
                    MessageBox.Show("Za račun nije postavljen ni firma ni kontakt!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
                'GET CONTACT NAME
                If Not Me.CONTACT_ID.Equals(Guid.Empty) Then
                    ' The contact is tried first; if it yields a mobile number, the company lookup
                    ' below is skipped entirely.
                    Dim acontact As New BASE_Contact(Me.CONTACT_ID)
                    CONTACT_LONG_NAME = acontact.FIRST_NAME + " " + acontact.FamilyName
                    ' The first key of the returned table is used as the phone number. An empty
                    ' table is turned into Nothing so that the company branch below recognises "no
                    ' number yet".
                    cl = acontact.GetContact_MobilePhone(False, True)
                    If cl.Count = 0 Then
                        cl = Nothing
                    Else
                        phoneNumber = cl.Keys(0)
                    End If
                    ' [PARTNER] becomes the contact's first name only when that name is non-empty;
                    ' otherwise the token is left as is, because the company branch runs only when
                    ' the contact had no number.
                    contName = "[PARTNER]"
                    If strSMS.Contains(contName) Then
                        If acontact.FIRST_NAME <> "" Then
                            strSMS = strSMS.Replace(contName, acontact.FIRST_NAME)
                        End If

                    End If
                End If
                ' Fallback to the company's mobile numbers. Here an empty result aborts
                ' immediately, whereas for a contact it merely falls through.
                If Me.COMPANY_ID <> 0 And cl Is Nothing Then
                    Dim acompany As New BASE_Company(Me.COMPANY_ID, "")
                    CONTACT_LONG_NAME = acompany.CompanyName
                    cl = acompany.GetCompany_MobilePhone(False, True)
                    If cl.Count = 0 Then
                        MessageBox.Show("Za firmu nije vezan nijedan validni broj mobitela!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    Else
                        phoneNumber = cl.Keys(0)
                    End If
                    contName = "[PARTNER]"
                    If strSMS.Contains(contName) Then
                        strSMS = strSMS.Replace(contName, acompany.CompanyName)
                    End If
                End If
                ' Reached when the contact had a number, or when the company branch supplied one;
                ' this guards the remaining case.
                If phoneNumber Is Nothing Then
                    MessageBox.Show("Za partnera nije vezan nijedan validni broj mobitela!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
                'FIRMA    [FIRMA_M]
                contName = "[FIRMA_M]"
                If strSMS.Contains(contName) Then
                    ' The business premises record is loaded lazily and at most once, shared by
                    ' the [FIRMA_M], [ADRESA_M] and [TELEFON_M] blocks, and only if a premises ID
                    ' above zero is configured locally.
                    If G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID > 0 And _POSL_PROS Is Nothing Then
                        _POSL_PROS = New FIS_PoslovniProstor(G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID)
                    End If
                    Dim containt As String
                    ' A premises name takes precedence; an unconfigured premises, or a blank name,
                    ' falls back to the own company's name.
                    If _POSL_PROS Is Nothing Then
                        containt = G_Postavke_DB.COMPANY.CompanyName
                    Else
                        If _POSL_PROS.NAZIV_POSLOVNOG_PROSTORA <> "" Then
                            containt = _POSL_PROS.NAZIV_POSLOVNOG_PROSTORA
                        Else
                            containt = G_Postavke_DB.COMPANY.CompanyName
                        End If
                    End If

                    strSMS = strSMS.Replace(contName, containt)
                End If
                'ADRESA 
                contName = "[ADRESA_M]"
                ' Same precedence as for the name: the premises street first, then the company
                ' street.
                If strSMS.Contains(contName) Then
                    If G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID > 0 And _POSL_PROS Is Nothing Then
                        _POSL_PROS = New FIS_PoslovniProstor(G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID)
                    End If
                    Dim containt As String
                    If _POSL_PROS Is Nothing Then
                        containt = G_Postavke_DB.COMPANY.ADDRES_STREET
                    Else
                        If _POSL_PROS.v_adresa_ulica <> "" Then
                            containt = _POSL_PROS.v_adresa_ulica
                        Else
                            containt = G_Postavke_DB.COMPANY.ADDRES_STREET
                        End If
                    End If

                    strSMS = strSMS.Replace(contName, containt)
                End If
                'FIRMA    [TELEFON_M]
                contName = "[TELEFON_M]"
                If strSMS.Contains(contName) Then
                    If G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID > 0 And _POSL_PROS Is Nothing Then
                        _POSL_PROS = New FIS_PoslovniProstor(G_Postavke_LOCAL.SMS_POSL_PROSTOR_ID)
                    End If
                    ' The phone token always uses the company phone, even when a premises record
                    ' was loaded above.
                    Dim containt As String = G_Postavke_DB.COMPANY.PHONE

                    strSMS = strSMS.Replace(contName, containt)
                End If
                'DATUM
                contName = "[DATUM]"
                If strSMS.Contains(contName) Then
                    ' The date is formatted by the shared DateToString helper from the offer's
                    ' document date, not from today.
                    Dim containt As String = DateToString(Me.DATE_DOCUMENT, False)
                    strSMS = strSMS.Replace(contName, containt)
                End If
                contName = "[OFFER_NUMBER]"
                If strSMS.Contains(contName) Then
                    Dim containt As String = OFFER_LABEL
                    strSMS = strSMS.Replace(contName, containt)
                End If
                contName = "[EMAIL]"

                If strSMS.Contains(contName) Then
                    ' Reuses the same contact/company email priority as used for mailing the
                    ' offer.
                    Dim containt As String = GetOfferMail()
                    strSMS = strSMS.Replace(contName, containt)
                End If
            End If

            'OVDJE POČINJE SLANJE
            Dim p As New org.telravo.www.TelravoLic
            ' Sending starts here; a missing SMS password stops before any call to the service.
            Dim result As New org.telravo.www.Struct_Result
            Dim strResult As String

            If G_Postavke_DB.SMS_PASSWORD = "" Then
                MessageBox.Show("Nije postavljena šifra SMS-a", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' The recipient name (contact full name or company name) gets a fixed " - PONUDA"
            ' suffix and travels with the message as its description.
            CONTACT_LONG_NAME = CONTACT_LONG_NAME.Trim & " - PONUDA"

            ' Each call generates a fresh GUID, so repeated sends of the same offer are submitted
            ' as distinct messages; the offer ID is passed along with it.
            result = p.Telravo_SMS_Insert(G_Postavke_DB.COMPANY.OIB, G_Postavke_DB.SMS_PASSWORD, var_licence_structure.serial_number, phoneNumber, strSMS, 4, Me.ID, Guid.NewGuid.ToString, G_Postavke_LOCAL.SMS_POSL_PROSTOR, CONTACT_LONG_NAME)
            strResult = result.INFO_VALID.ToString
            ' Only 777 sets True. Codes 1 and 2 show specific messages, and any other code leaves
            ' retVal False without a message.
            If result.INFO_VALID = 1 Then
                MessageBox.Show("Nepoznati korisnik!!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                retVal = False
            ElseIf (result.INFO_VALID = 2) Then
                retVal = False
                MessageBox.Show("Nepoznata greška!!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf (result.INFO_VALID = 777) Then
                retVal = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "INFO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return retVal
    End Function
    ''' <summary>
    ''' Persists the offer's EUR exchange rate through the data layer and then reloads the whole
    ''' object from the database.
    ''' </summary>
    Public Sub UpdateTecaj()
        Dim mySQLBase As New DAL_DB_FINANCE(G_ConString)
        Try


            mySQLBase.OFFER_Update_EUR_TECAJ(Me)
            Me.Refresh()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads every mapped field from the offer row identified by the current ID. If the query
    ''' returns no header row, all fields keep their previous values. Errors are rethrown as a new
    ''' Exception carrying the original message and inner exception.
    ''' </summary>
    Public Sub Refresh()
        Dim mySQLBase As New DAL_DB_FINANCE(G_ConString)
        Try
            Dim ds As DataSet = mySQLBase.OFFER_GetByID(Me.ID)
            ' Only the first row of the header table is mapped; the query is expected to return
            ' one row for an ID.
            If ds.Tables(0).Rows.Count > 0 Then
                ID = GetValue(ds.Tables(0).Rows(0), "OFF_ID")
                NAME = GetValue(ds.Tables(0).Rows(0), "OFF_NAME")
                BROJ = GetValue(ds.Tables(0).Rows(0), "OFF_BROJ")
                OFFER_LABEL = GetValue(ds.Tables(0).Rows(0), "OFF_LABEL")
                DESCRIPTION = GetStringValue(ds.Tables(0).Rows(0), "OFF_DESCRIPTION")
                DESCRIPTION_INTERN = GetStringValue(ds.Tables(0).Rows(0), "OFF_DESC_NO_PRINT")
                COMPANY_ID = GetValue(ds.Tables(0).Rows(0), "OFF_COMPANY_ID")
                CONTACT_ID = GetValue(ds.Tables(0).Rows(0), "OFF_CONTACT_ID")
                DATE_CREATED = GetValue(ds.Tables(0).Rows(0), "OFF_DATE_CREATED")
                DATE_DOCUMENT = GetValue(ds.Tables(0).Rows(0), "OFF_DATE_DOCUMENT")
                DATE_VALID = GetValue(ds.Tables(0).Rows(0), "OFF_DATE_VALID")
                PRICE = GetValue(ds.Tables(0).Rows(0), "OFF_PRICE")
                PDV = GetValue(ds.Tables(0).Rows(0), "OFF_PDV")
                AVANS = GetValue(ds.Tables(0).Rows(0), "OFF_AVANS")
                SO_BROJ = GetValue(ds.Tables(0).Rows(0), "SO_LABEL")
                SO_ID = GetValue(ds.Tables(0).Rows(0), "SO_ID")
                COMPANY_NAME = GetValue(ds.Tables(0).Rows(0), "COMPANY_NAME")
                CONTACT_NAME = GetValue(ds.Tables(0).Rows(0), "CONTACT_NAME")
                BILL_ID = GetValue(ds.Tables(0).Rows(0), "BL_ID")
                BILL_BROJ = GetValue(ds.Tables(0).Rows(0), "BL_LABEL")
                AVANS_ID = GetValue(ds.Tables(0).Rows(0), "AVANS_ID")
                AVANS_BROJ = GetValue(ds.Tables(0).Rows(0), "AVANS_LABEL")
                USR_ID_CREATED = GetValue(ds.Tables(0).Rows(0), "OFF_USR_ID_CREATED")
                USER_CREATED = GetStringValue(ds.Tables(0).Rows(0), "USER_CREATED")
                USER_CREATED_OZNAKA = GetStringValue(ds.Tables(0).Rows(0), "USR_OZNAKA")
                SERVICE_NALOG_ID = GetValue(ds.Tables(0).Rows(0), "SN_ID")
                SERVICE_NALOG_LABEL = GetValue(ds.Tables(0).Rows(0), "SN_LABEL")
                SKLADISTE = GetValue(ds.Tables(0).Rows(0), "SKL_NAME")
                SKLADISTE_ID = GetValue(ds.Tables(0).Rows(0), "OFF_SKL_ID")
                IS_RESERVED = GetValue(ds.Tables(0).Rows(0), "OFF_IS_RESERVED")
                PP_PERCENTAGE = GetValue(ds.Tables(0).Rows(0), "OFF_PP_PERCENTAGE")
                PP_OSNOVICA = GetValue(ds.Tables(0).Rows(0), "OFF_PP_OSNOVICA")
                PP_IZNOS = GetValue(ds.Tables(0).Rows(0), "OFF_PP_IZNOS")
                MV_TYPE_ID = GetValue(ds.Tables(0).Rows(0), "OFF_TYPE_ID")
                UPIT_ID = GetValue(ds.Tables(0).Rows(0), "OFF_NOTE_ID")
                UPIT_LABEL = GetValue(ds.Tables(0).Rows(0), "NOT_LABEL")
                OFF_EUR_TECAJ = GetValue(ds.Tables(0).Rows(0), "OFF_EUR_TECAJ")
                PLATITELJ_LONG = GetStringValue(ds.Tables(0).Rows(0), "PLATITELJ_LONG")
                ' Both raw tables are kept: the header for binding, and the lines for the total
                ' and recap calculations.
                Me.dtZaglavlje = ds.Tables(0)
                Me.dtArticals = ds.Tables(1)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Loading constructor: sets the ID and immediately reads the stored offer, so a database
    ''' failure surfaces from New.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        Me.ID = iID
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Empty constructor for building a new offer in memory before Insert.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Produces newline-separated payment-slip text in a fixed line order: header, currency,
    ''' amount, payer, payee name, address, city, account, model, reference, purpose code and
    ''' description. Any exception returns an empty string instead of partial text.
    ''' </summary>
    Public Function Get_2D_BARCODE_TXT() As String
        Dim BARCODE_TXT As String = ""
        Try

            ' The currency line comes from the database settings, not from the offer's EUR rate.
            BARCODE_TXT = "HRVHUB30" & vbCrLf & G_Postavke_DB.BASE_VALUTA_ISO & vbCrLf

            ' The amount is the offer's gross total in cents, padded to 15 digits. Example:
            ' 123.456 rounds to 123.46, then times 100 gives 12346, which becomes
            ' "000000000012346". Math.Round uses banker's rounding, so 0.125 rounds to 0.12.
            Dim ukupanizosNumber As Double = Me.Get_TOTAL_MPC
            ukupanizosNumber = Math.Round(ukupanizosNumber, 2)
            ukupanizosNumber = Math.Round(ukupanizosNumber * 100)
            Dim ukupanIznos As String = ukupanizosNumber.ToString.PadLeft(15, "0"c)
            BARCODE_TXT = BARCODE_TXT & ukupanIznos & vbCrLf
            BARCODE_TXT = BARCODE_TXT & PLATITELJ_LONG & vbCrLf
            BARCODE_TXT = BARCODE_TXT & G_Postavke_DB.COMPANY.CompanyName & vbCrLf
            BARCODE_TXT = BARCODE_TXT & G_Postavke_DB.COMPANY.ADDRES_STREET & vbCrLf & G_Postavke_DB.COMPANY.ADDRES_POSTALCODE & " " & G_Postavke_DB.COMPANY.ADDRESS_CITY & vbCrLf
            BARCODE_TXT = BARCODE_TXT & G_Postavke_DB.COMPANY.ACCOUNT_NUMBER & vbCrLf
            ' The reference line after this model line is the offer's sequence number BROJ, not
            ' its label.
            BARCODE_TXT = BARCODE_TXT & "HR00" & vbCrLf
            BARCODE_TXT = BARCODE_TXT & BROJ.ToString & vbCrLf
            BARCODE_TXT = BARCODE_TXT & "COST" & vbCrLf
            BARCODE_TXT = BARCODE_TXT & "Ponuda: " & OFFER_LABEL & vbCrLf & "Datum valjanosti:" & DateToString(DATE_VALID, False)
        Catch ex As Exception
            BARCODE_TXT = ""
        End Try

        Return BARCODE_TXT

    End Function


    Public Sub GetCONTRACTTasks()
        Dim mysqlDB As New DAL_DB_FINANCE(G_ConString)
        Try

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Insert takes the new ID returned by the data layer and then reloads, so all fields reflect
    ''' the stored row, the offer label included.
    ''' </summary>
    Public Sub Insert()
        Dim mySQLBase As New DAL_DB_FINANCE(G_ConString)
        Try
            ' The ID must be assigned before Refresh, since Refresh queries by Me.ID.
            Me.ID = mySQLBase.OFFER_Insert(Me)
            Me.Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Saves all current field values through the data layer, then reloads so the object matches
    ''' what was stored.
    ''' </summary>
    Public Sub Update()
        Dim mySQLBase As New DAL_DB_FINANCE(G_ConString)
        Try


            mySQLBase.OFFER_Update(Me)
            Me.Refresh()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Delete does not reload or clear the object. A return value of -1 from the data layer means
    ''' the delete was refused, and the message says only the last offer may be deleted.
    ''' </summary>
    Public Sub Delete()
        Dim mySQLBase As New DAL_DB_FINANCE(G_ConString)
        Try
            Dim i = mySQLBase.OFFER_Delete(Me.ID)
            If i = -1 Then
                MessageBox.Show(GetErrorMessage("Dozvoljeno je brisanje samo zadnje ponude!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Marks the offer as reserved through the data layer, then reloads, so IS_RESERVED and the
    ''' related fields reflect the database state.
    ''' </summary>
    Public Sub Reserve()
        Dim mySQLBase As New DAL_DB_FINANCE(G_ConString)
        Try
            mySQLBase.FIN_OFFERS_Reserve(Me)
            Me.Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#Region "RekapitulacijaPoreza"

    ''' <summary>
    ''' Rebuilds the VAT (PDV) and consumption-tax (PNP) recaps from the saved line items in
    ''' dtArticals. The tables are recreated, the accumulators are zeroed, each line is folded into
    ''' its rate row, and then the empty rate rows are removed. Any exception is caught here,
    ''' leaving whatever was built so far.
    ''' </summary>
    Public Sub RekapitulacijaPoreza_RecalculateAll(Optional bIncludeAvansTax As Boolean = True)
        Try
            PDV_DTable = New DataTable
            PDV_DTable.Columns.Add("PDV_postotak", Type.GetType("System.Double"))
            PDV_DTable.Columns.Add("PDV_iznos", Type.GetType("System.Double"))
            PDV_DTable.Columns.Add("PDV_osnovica", Type.GetType("System.Double"))

            PNP_DTable = New DataTable
            PNP_DTable.Columns.Add("PNP_postotak", Type.GetType("System.Double"))
            PNP_DTable.Columns.Add("PNP_iznos", Type.GetType("System.Double"))
            PNP_DTable.Columns.Add("PNP_osnovica", Type.GetType("System.Double"))

            Dim i, n As Integer
            ' Reads the field m_dtArticals directly; it must have been filled by Refresh before
            ' this runs.
            n = m_dtArticals.Rows.Count
            Dim blnContinu As Boolean
            PN_IZNOS = 0
            PP_MARZA_TOTAL_IZNOS = 0
            PP_MARZA_TOTAL_NABAVA = 0
            ' PN_IZNOS sums the per-unit OA_PN amount times quantity. Example: 2 lines of 3 units
            ' at 0.50 each give 3.00.
            For i = 0 To n - 1
                PN_IZNOS += GetValue(m_dtArticals.Rows(i), "OA_PN") * GetValue(m_dtArticals.Rows(i), "OA_COUNT")
                PDV_PNP_DT_AddOrUpdate_Item(m_dtArticals.Rows(i))
            Next
            ' Rows whose base sums to zero are removed one at a time. Deleting a row that was only
            ' added in memory takes it out of the collection, so the indices shift, and the scan
            ' restarts after each delete.
            blnContinu = True
            While blnContinu
                blnContinu = False
                For i = 0 To PDV_DTable.Rows.Count - 1
                    If GetValue(PDV_DTable.Rows(i), "PDV_osnovica") = 0 Then
                        PDV_DTable.Rows(i).Delete()
                        blnContinu = True
                        Exit For
                    End If
                Next
            End While
            ' Consumption-tax rows are filtered by rate rather than by base, so every 0 % row is
            ' dropped even if it carries a base.
            blnContinu = True
            While blnContinu
                blnContinu = False
                For i = 0 To PNP_DTable.Rows.Count - 1
                    If GetValue(PNP_DTable.Rows(i), "PNP_postotak") = 0 Then
                        PNP_DTable.Rows(i).Delete()
                        blnContinu = True
                        Exit For
                    End If
                Next
            End While
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same recap as RekapitulacijaPoreza_RecalculateAll, but computed from the editing table
    ''' dtImput, so the totals can be shown before the offer is saved. Rows flagged DELETED are
    ''' skipped, and POPUST (total discount amount) is also accumulated.
    ''' </summary>
    Public Sub RekapitulacijaPoreza_EDIT_MODE(Optional bIncludeAvansTax As Boolean = True)
        Try
            PDV_DTable = New DataTable
            PDV_DTable.Columns.Add("PDV_postotak", Type.GetType("System.Double"))
            PDV_DTable.Columns.Add("PDV_iznos", Type.GetType("System.Double"))
            PDV_DTable.Columns.Add("PDV_osnovica", Type.GetType("System.Double"))

            PNP_DTable = New DataTable
            PNP_DTable.Columns.Add("PNP_postotak", Type.GetType("System.Double"))
            PNP_DTable.Columns.Add("PNP_iznos", Type.GetType("System.Double"))
            PNP_DTable.Columns.Add("PNP_osnovica", Type.GetType("System.Double"))

            Dim i, n As Integer
            n = dtImput.Rows.Count
            Dim blnContinu As Boolean
            PN_IZNOS = 0
            POPUST = 0
            PP_MARZA_TOTAL_IZNOS = 0
            PP_MARZA_TOTAL_NABAVA = 0
            For i = 0 To n - 1
                ' DELETED rows contribute nothing to PN_IZNOS, POPUST or the tax tables.
                If Not GetValue(dtImput.Rows(i), "DELETED") Then
                    PN_IZNOS += GetValue(dtImput.Rows(i), "ART_PN") * GetValue(dtImput.Rows(i), "QUANTITY")
                    ' For MV_TYPE_ID 2 the discount is the difference between the gross price and
                    ' the discounted gross price: quantity 2, MPC 50, MPC_RABAT 45 gives 10.00.
                    If Me.MV_TYPE_ID = 2 Then
                        POPUST += RoundDecimal(GetValue(dtImput.Rows(i), "QUANTITY") * (GetValue(dtImput.Rows(i), "MPC") - GetValue(dtImput.Rows(i), "MPC_RABAT")), 2)
                    Else
                        ' Otherwise the discount is the line value minus its rounded discounted
                        ' value: quantity 3, PRICE 10, RABAT 10 gives 30 - 27 = 3.00.
                        POPUST += RoundDecimal(GetValue(dtImput.Rows(i), "QUANTITY") * GetValue(dtImput.Rows(i), "PRICE") - RoundDecimal(GetValue(dtImput.Rows(i), "QUANTITY") * GetValue(dtImput.Rows(i), "PRICE") * (1 - GetValue(dtImput.Rows(i), "RABAT") / 100), 2), 2)
                    End If
                    PDV_PNP_DT_AddOrUpdate_Item_EDIT_MODE(dtImput.Rows(i))
                End If
            Next
            blnContinu = True
            While blnContinu
                blnContinu = False
                For i = 0 To PDV_DTable.Rows.Count - 1
                    If GetValue(PDV_DTable.Rows(i), "PDV_osnovica") = 0 Then
                        PDV_DTable.Rows(i).Delete()
                        blnContinu = True
                        Exit For
                    End If
                Next
            End While
            blnContinu = True
            While blnContinu
                blnContinu = False
                For i = 0 To PNP_DTable.Rows.Count - 1
                    If GetValue(PNP_DTable.Rows(i), "PNP_postotak") = 0 Then
                        PNP_DTable.Rows(i).Delete()
                        blnContinu = True
                        Exit For
                    End If
                Next
            End While
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns the offer's gross total from dtArticals. For MV_TYPE_ID 2 or 3 the line prices
    ''' already include tax, so the rounded line totals are summed and PP_IZNOS is added. Otherwise
    ''' the net lines are summed and tax is added from a fresh recap. Any exception returns the sum
    ''' accumulated up to that point.
    ''' </summary>
    Public Function Get_TOTAL_MPC() As Double
        Dim retval As Double = 0
        Try
            Dim i As Integer
            ' Example for types 2/3: a line with OA_MPC_WITH_DISCOUNT 12.345 and OA_COUNT 2
            ' contributes round(24.69, 2) = 24.69.
            If Me.MV_TYPE_ID = 2 Or Me.MV_TYPE_ID = 3 Then
                For i = 0 To dtArticals.Rows.Count - 1
                    retval += RoundDecimal(GetValue(dtArticals.Rows(i), "OA_MPC_WITH_DISCOUNT") * GetValue(dtArticals.Rows(i), "OA_COUNT"), 2)
                Next
                retval += PP_IZNOS
            Else
                ' Net line value: price minus percent discount, times count, rounded per line.
                ' Example: 100 at 10 % times 2 gives 180.00.
                For i = 0 To dtArticals.Rows.Count - 1
                    retval += RoundDecimal(GetValue(dtArticals.Rows(i), "OA_PRICE") * (1 - GetValue(dtArticals.Rows(i), "OA_DISCOUNT") / 100) * GetValue(dtArticals.Rows(i), "OA_COUNT"), 2)

                Next
                ' This call rebuilds PDV_DTable, PNP_DTable and PN_IZNOS as a side effect,
                ' overwriting any recap built earlier from dtImput.
                RekapitulacijaPoreza_RecalculateAll()
                For i = 0 To PDV_DTable.Rows.Count - 1
                    retval += RoundDecimal(GetValue(PDV_DTable.Rows(i), "PDV_iznos"), 2)
                Next
                ' Only the VAT amounts are added from the recap; PN_IZNOS and PP_IZNOS are added
                ' once as totals.
                retval = retval + PP_IZNOS + PN_IZNOS
            End If
        Catch ex As Exception
        End Try
        Return retval
    End Function
    ''' <summary>
    ''' Computes one line's VAT and consumption-tax amount and base, then merges them into the rate
    ''' rows of PDV_DTable and PNP_DTable. Both tables must already exist, and the margin
    ''' accumulators must have been reset by the caller. The advance branch (IS_AVANS_ITEM) turns a
    ''' gross advance into negative amounts. Example: BAV_PRICE 125 at 25 % gives -25 tax and -100
    ''' base.
    ''' </summary>
    Private Sub PDV_PNP_DT_AddOrUpdate_Item(ByVal inRow As DataRow, Optional ByVal IS_AVANS_ITEM As Boolean = False)
        Dim RowIsExists As Boolean = False
        Dim ROW_PDV_ITEM_INDEX As Integer
        Dim ROW_PDV_OSNOVICA, ROW_PDV_IZNOS As Double
        Dim ROW_PNP_ITEM_INDEX As Integer
        Dim ROW_PNP_OSNOVICA, ROW_PNP_IZNOS, ROW_PNP_POSTOTAK As Double
        Dim ROW_PDV_POSTOTAK As Double
        ' In the advance branch the consumption-tax values stay at zero, so they add an empty 0 %
        ' PNP row, which the caller's filter removes.
        If IS_AVANS_ITEM Then
            Dim d1 As Double
            ROW_PDV_POSTOTAK = GetValue(inRow, "TAX_VALUE")
            d1 = -GetValue(inRow, "BAV_PRICE")
            ROW_PDV_IZNOS = System.Math.Round(d1 * ROW_PDV_POSTOTAK / (ROW_PDV_POSTOTAK + 100), 2)
            ROW_PDV_OSNOVICA = d1 - ROW_PDV_IZNOS
        Else
            Dim nabava_cijena As Double
            Dim kolicina As Double
            Dim PN As Double
            Dim MPC_RABAT As Double
            Dim MPC As Double
            Dim RABAT As Double

            ROW_PDV_POSTOTAK = GetValue(inRow, "TAX_VALUE")
            ROW_PNP_POSTOTAK = GetValue(inRow, "TAX_PNP_VALUE")
            nabava_cijena = GetValue(inRow, "OA_PP_MARZA_NABAVNA_CIJENA")
            kolicina = GetValue(inRow, "OA_COUNT")
            ' The purchase total for margin-taxed goods accumulates for every line, whether or not
            ' the line is later taxed.
            PP_MARZA_TOTAL_NABAVA += nabava_cijena * kolicina
            PN = GetValue(inRow, "OA_PN")
            MPC_RABAT = GetValue(inRow, "OA_MPC_WITH_DISCOUNT")
            MPC = GetValue(inRow, "OA_PRICE")
            RABAT = GetValue(inRow, "OA_DISCOUNT")

            ' MV_TYPE_ID 2 treats OA_MPC_WITH_DISCOUNT as a gross unit price and extracts the tax
            ' from it; other types treat the TOTAL column as a net base and add the tax on top.
            If Me.MV_TYPE_ID = 2 Then 'u svom segmentu
                If nabava_cijena = 0 Then
                    ' Both taxes are extracted from the same gross figure. Example: quantity 2,
                    ' MPC_RABAT 62.50, PN 0, VAT 25 %, PNP 0 %: gross 125.00, VAT 125*25/125 =
                    ' 25.00, PNP 0, base 100.00, which is also the PNP base.
                    ROW_PDV_IZNOS = RoundDecimal(RoundDecimal(kolicina * ((MPC_RABAT) - PN), 2) * ROW_PDV_POSTOTAK / (ROW_PDV_POSTOTAK + ROW_PNP_POSTOTAK + 100), 2)
                    ROW_PNP_IZNOS = RoundDecimal(RoundDecimal(kolicina * ((MPC_RABAT) - PN), 2) * ROW_PNP_POSTOTAK / (ROW_PDV_POSTOTAK + ROW_PNP_POSTOTAK + 100), 2)
                    ROW_PDV_OSNOVICA = RoundDecimal(kolicina * ((MPC_RABAT) - PN), 2) - ROW_PDV_IZNOS - ROW_PNP_IZNOS
                    ROW_PNP_OSNOVICA = ROW_PDV_OSNOVICA
                Else
                    ' A line with a purchase price is taxed on its margin only. A sale below
                    ' purchase price adds zero VAT and zero base, and it is not counted in
                    ' PP_MARZA_TOTAL_IZNOS.
                    If MPC_RABAT < nabava_cijena Then
                        ROW_PDV_IZNOS = 0
                        ROW_PDV_OSNOVICA = 0
                    Else
                        PP_MARZA_TOTAL_IZNOS += MPC_RABAT * kolicina
                        ' Example: quantity 1, MPC_RABAT 150, purchase 100, PN 0, 25 %: margin 50,
                        ' VAT 50*25/125 = 10.00, base 40. The consumption tax stays zero on this
                        ' path.
                        ROW_PDV_IZNOS = RoundDecimal(RoundDecimal(kolicina * ((MPC_RABAT) - nabava_cijena - PN), 2) * ROW_PDV_POSTOTAK / (ROW_PDV_POSTOTAK + 100), 2)
                        ROW_PDV_OSNOVICA = kolicina * ((MPC_RABAT) - nabava_cijena - PN) - ROW_PDV_IZNOS
                    End If
                End If

            Else  'u svom segmentu
                ' TOTAL is taken as the net base for both taxes. Example: TOTAL 100 at VAT 25 %
                ' and PNP 3 % gives 25.00 and 3.00, and these are not rounded here.
                If nabava_cijena = 0 Then
                    ROW_PDV_OSNOVICA = GetValue(inRow, "TOTAL")
                    ROW_PNP_OSNOVICA = GetValue(inRow, "TOTAL")
                    ROW_PDV_IZNOS = GetValue(inRow, "TAX_VALUE") * ROW_PDV_OSNOVICA / 100
                    ROW_PNP_IZNOS = GetValue(inRow, "TAX_PNP_VALUE") * ROW_PNP_OSNOVICA / 100
                Else
                    ' The discounted net unit price decides whether there is a margin. Example:
                    ' 200 at 10 % discount gives 180; with purchase price 150 and quantity 2, the
                    ' VAT base is 60 and at 25 % the VAT is 15.
                    Dim MPC_popust As Double
                    MPC_popust = MPC * (1 - RABAT / 100)
                    ROW_PDV_OSNOVICA = GetValue(inRow, "TOTAL")
                    ROW_PNP_OSNOVICA = GetValue(inRow, "TOTAL")
                    ' When there is no margin, only the VAT base and amount are zeroed; the PNP
                    ' base keeps TOTAL and its amount stays zero.
                    If MPC_popust < nabava_cijena Then
                        ROW_PDV_IZNOS = 0
                        ROW_PDV_OSNOVICA = 0
                    Else
                        ' The margin gross total adds VAT and PN to the discounted price per unit:
                        ' (180 + 45 + 0) * 2 = 450.
                        PP_MARZA_TOTAL_IZNOS += ((MPC_popust + MPC_popust * GetValue(inRow, "TAX_VALUE") / 100 + PN) * kolicina)
                        ROW_PDV_OSNOVICA = (MPC_popust - nabava_cijena) * kolicina
                        ROW_PDV_IZNOS = GetValue(inRow, "TAX_VALUE") * ROW_PDV_OSNOVICA / 100
                    End If
                End If
            End If
        End If
        ' Rate rows are matched by exact Double equality of the percentage, so 25 and 25.0000001
        ' would form separate rows.
        ROW_PDV_ITEM_INDEX = PDV_DTable.Rows.Count
        RowIsExists = False
        For ROW_PDV_ITEM_INDEX = 0 To PDV_DTable.Rows.Count - 1
            If GetValue(PDV_DTable.Rows(ROW_PDV_ITEM_INDEX), "PDV_postotak") = ROW_PDV_POSTOTAK Then
                RowIsExists = True
                PDV_DTable.Rows(ROW_PDV_ITEM_INDEX).Item("PDV_iznos") = GetValue(PDV_DTable.Rows(ROW_PDV_ITEM_INDEX), "PDV_iznos") + ROW_PDV_IZNOS
                PDV_DTable.Rows(ROW_PDV_ITEM_INDEX).Item("PDV_osnovica") = GetValue(PDV_DTable.Rows(ROW_PDV_ITEM_INDEX), "PDV_osnovica") + ROW_PDV_OSNOVICA
                Exit For
            End If
        Next
        ' First line with a new rate creates its row; later lines at the same rate only add to
        ' amount and base.
        If Not RowIsExists Then
            Dim ROW As DataRow
            ROW = PDV_DTable.Rows.Add
            ROW.Item("PDV_postotak") = ROW_PDV_POSTOTAK
            ROW.Item("PDV_osnovica") = ROW_PDV_OSNOVICA
            ROW.Item("PDV_iznos") = ROW_PDV_IZNOS
        End If

        ' The same merge for consumption tax. A PNP row is added or updated for every line,
        ' including 0 % rates, and the caller removes those afterwards.
        ROW_PNP_ITEM_INDEX = PNP_DTable.Rows.Count
        RowIsExists = False
        For ROW_PNP_ITEM_INDEX = 0 To PNP_DTable.Rows.Count - 1
            If GetValue(PNP_DTable.Rows(ROW_PNP_ITEM_INDEX), "PNP_postotak") = ROW_PNP_POSTOTAK Then
                RowIsExists = True
                PNP_DTable.Rows(ROW_PNP_ITEM_INDEX).Item("PNP_iznos") = GetValue(PNP_DTable.Rows(ROW_PNP_ITEM_INDEX), "PNP_iznos") + ROW_PNP_IZNOS
                PNP_DTable.Rows(ROW_PNP_ITEM_INDEX).Item("PNP_osnovica") = GetValue(PNP_DTable.Rows(ROW_PNP_ITEM_INDEX), "PNP_osnovica") + ROW_PNP_OSNOVICA
                Exit For
            End If
        Next
        If Not RowIsExists Then
            Dim ROW As DataRow
            ROW = PNP_DTable.Rows.Add
            ROW.Item("PNP_postotak") = ROW_PNP_POSTOTAK
            ROW.Item("PNP_osnovica") = ROW_PNP_OSNOVICA
            ROW.Item("PNP_iznos") = ROW_PNP_IZNOS
        End If
    End Sub
    ''' <summary>
    ''' Twin of PDV_PNP_DT_AddOrUpdate_Item for dtImput rows: same formulas and merge, but reading
    ''' the editing columns (PDV, PNP, PP_MARZA_NABAVNA_CIJENA, QUANTITY, ART_PN, MPC_RABAT, PRICE,
    ''' RABAT).
    ''' </summary>
    Private Sub PDV_PNP_DT_AddOrUpdate_Item_EDIT_MODE(ByVal inRow As DataRow, Optional ByVal IS_AVANS_ITEM As Boolean = False)
        Dim RowIsExists As Boolean = False
        Dim ROW_PDV_ITEM_INDEX As Integer
        Dim ROW_PDV_OSNOVICA, ROW_PDV_IZNOS As Double
        Dim ROW_PNP_ITEM_INDEX As Integer
        Dim ROW_PNP_OSNOVICA, ROW_PNP_IZNOS, ROW_PNP_POSTOTAK As Double
        Dim ROW_PDV_POSTOTAK As Double
        If IS_AVANS_ITEM Then
            Dim d1 As Double
            ROW_PDV_POSTOTAK = GetValue(inRow, "TAX_VALUE")
            d1 = -GetValue(inRow, "BAV_PRICE")
            ROW_PDV_IZNOS = System.Math.Round(d1 * ROW_PDV_POSTOTAK / (ROW_PDV_POSTOTAK + 100), 2)
            ROW_PDV_OSNOVICA = d1 - ROW_PDV_IZNOS
        Else
            Dim nabava_cijena As Double
            Dim kolicina As Double
            Dim PN As Double
            Dim MPC_RABAT As Double
            Dim MPC As Double
            Dim RABAT As Double

            ROW_PDV_POSTOTAK = GetValue(inRow, "PDV")
            ROW_PNP_POSTOTAK = GetValue(inRow, "PNP")
            nabava_cijena = GetValue(inRow, "PP_MARZA_NABAVNA_CIJENA")
            kolicina = GetValue(inRow, "QUANTITY")
            PP_MARZA_TOTAL_NABAVA += nabava_cijena * kolicina
            ' Any row with a purchase price flags the whole offer as margin-taxed; the flag is
            ' only set here, never cleared, so it keeps its value across recalculations of the
            ' same object.
            If nabava_cijena <> 0 Then
                Me.IS_PP_MARZA = True
            End If
            PN = GetValue(inRow, "ART_PN")
            MPC_RABAT = GetValue(inRow, "MPC_RABAT")
            MPC = GetValue(inRow, "PRICE")
            RABAT = GetValue(inRow, "RABAT")

            If Me.MV_TYPE_ID = 2 Then 'u svom segmentu
                If nabava_cijena = 0 Then
                    ROW_PDV_IZNOS = RoundDecimal(RoundDecimal(kolicina * ((MPC_RABAT) - PN), 2) * ROW_PDV_POSTOTAK / (ROW_PDV_POSTOTAK + ROW_PNP_POSTOTAK + 100), 2)
                    ROW_PNP_IZNOS = RoundDecimal(RoundDecimal(kolicina * ((MPC_RABAT) - PN), 2) * ROW_PNP_POSTOTAK / (ROW_PDV_POSTOTAK + ROW_PNP_POSTOTAK + 100), 2)
                    ROW_PDV_OSNOVICA = RoundDecimal(kolicina * ((MPC_RABAT) - PN), 2) - ROW_PDV_IZNOS - ROW_PNP_IZNOS
                    ROW_PNP_OSNOVICA = ROW_PDV_OSNOVICA
                Else
                    If MPC_RABAT < nabava_cijena Then
                        ROW_PDV_IZNOS = 0
                        ROW_PDV_OSNOVICA = 0
                    Else
                        PP_MARZA_TOTAL_IZNOS += MPC_RABAT * kolicina
                        ROW_PDV_IZNOS = RoundDecimal(RoundDecimal(kolicina * ((MPC_RABAT) - nabava_cijena - PN), 2) * ROW_PDV_POSTOTAK / (ROW_PDV_POSTOTAK + 100), 2)
                        ROW_PDV_OSNOVICA = kolicina * ((MPC_RABAT) - nabava_cijena - PN) - ROW_PDV_IZNOS
                    End If

                End If

            Else  'u svom segmentu
                ' Amounts here use the row's PDV/PNP rate columns, but the margin total below
                ' still reads TAX_VALUE, so dtImput must carry that column as well for margin
                ' lines.
                If nabava_cijena = 0 Then
                    ROW_PDV_OSNOVICA = GetValue(inRow, "TOTAL")
                    ROW_PNP_OSNOVICA = GetValue(inRow, "TOTAL")
                    ROW_PDV_IZNOS = ROW_PDV_POSTOTAK * ROW_PDV_OSNOVICA / 100
                    ROW_PNP_IZNOS = ROW_PNP_POSTOTAK * ROW_PNP_OSNOVICA / 100
                Else
                    Dim MPC_popust As Double
                    MPC_popust = MPC * (1 - RABAT / 100)
                    ROW_PDV_OSNOVICA = GetValue(inRow, "TOTAL")
                    ROW_PNP_OSNOVICA = GetValue(inRow, "TOTAL")
                    If MPC_popust < nabava_cijena Then
                        ROW_PDV_IZNOS = 0
                        ROW_PDV_OSNOVICA = 0
                    Else
                        PP_MARZA_TOTAL_IZNOS += ((MPC_popust + MPC_popust * GetValue(inRow, "TAX_VALUE") / 100 + PN) * kolicina)
                        ROW_PDV_OSNOVICA = (MPC_popust - nabava_cijena) * kolicina
                        ROW_PDV_IZNOS = ROW_PDV_POSTOTAK * ROW_PDV_OSNOVICA / 100
                    End If
                End If
            End If
        End If
        ' The rate-row merge is identical to the one in PDV_PNP_DT_AddOrUpdate_Item, keyed by
        ' exact percentage equality.
        ROW_PDV_ITEM_INDEX = PDV_DTable.Rows.Count
        RowIsExists = False
        For ROW_PDV_ITEM_INDEX = 0 To PDV_DTable.Rows.Count - 1
            If GetValue(PDV_DTable.Rows(ROW_PDV_ITEM_INDEX), "PDV_postotak") = ROW_PDV_POSTOTAK Then
                RowIsExists = True
                PDV_DTable.Rows(ROW_PDV_ITEM_INDEX).Item("PDV_iznos") = GetValue(PDV_DTable.Rows(ROW_PDV_ITEM_INDEX), "PDV_iznos") + ROW_PDV_IZNOS
                PDV_DTable.Rows(ROW_PDV_ITEM_INDEX).Item("PDV_osnovica") = GetValue(PDV_DTable.Rows(ROW_PDV_ITEM_INDEX), "PDV_osnovica") + ROW_PDV_OSNOVICA
                Exit For
            End If
        Next
        If Not RowIsExists Then
            Dim ROW As DataRow
            ROW = PDV_DTable.Rows.Add
            ROW.Item("PDV_postotak") = ROW_PDV_POSTOTAK
            ROW.Item("PDV_osnovica") = ROW_PDV_OSNOVICA
            ROW.Item("PDV_iznos") = ROW_PDV_IZNOS
        End If

        ROW_PNP_ITEM_INDEX = PNP_DTable.Rows.Count
        RowIsExists = False
        For ROW_PNP_ITEM_INDEX = 0 To PNP_DTable.Rows.Count - 1
            If GetValue(PNP_DTable.Rows(ROW_PNP_ITEM_INDEX), "PNP_postotak") = ROW_PNP_POSTOTAK Then
                RowIsExists = True
                PNP_DTable.Rows(ROW_PNP_ITEM_INDEX).Item("PNP_iznos") = GetValue(PNP_DTable.Rows(ROW_PNP_ITEM_INDEX), "PNP_iznos") + ROW_PNP_IZNOS
                PNP_DTable.Rows(ROW_PNP_ITEM_INDEX).Item("PNP_osnovica") = GetValue(PNP_DTable.Rows(ROW_PNP_ITEM_INDEX), "PNP_osnovica") + ROW_PNP_OSNOVICA
                Exit For
            End If
        Next
        If Not RowIsExists Then
            Dim ROW As DataRow
            ROW = PNP_DTable.Rows.Add
            ROW.Item("PNP_postotak") = ROW_PNP_POSTOTAK
            ROW.Item("PNP_osnovica") = ROW_PNP_OSNOVICA
            ROW.Item("PNP_iznos") = ROW_PNP_IZNOS
        End If
    End Sub
#End Region
End Class
#End Region
