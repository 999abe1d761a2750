' Loads, holds and saves one service order. Refresh reads the order with the current ID and copies
' the columns of row 0 of result table 0 into this object's fields. It keeps the later result
' tables (articles, operations, journals, document counts, closures, equipment) as DataTables,
' taken by position. The integer constructor, Insert and Update all end by calling Refresh, so
' after them the object mirrors what is stored. The parameterless constructor only assigns a fresh
' Guid to ID_U, so the fields stay at their defaults until the caller sets them. The total and
' amount methods read the cached tables, so they give meaningful results only after a Refresh; the
' remaining methods build e-mail addresses, text, a status URL and a folder path, or drive modal
' dialogs for lookups and export.
Imports DRATATO

Public Class SER_Nalog
#Region "constructor"
    ''' <summary>
    ''' Reloads the order whose key is the current ID, so ID must be set first. If the first table
    ''' comes back with no rows, nothing is assigned and every field keeps its previous value. When
    ''' a row exists, table 1 is read without a count check, so the result must then hold at least
    ''' two tables. Later tables are taken only if present.
    ''' </summary>
    Sub Refresh()
        Dim dal As New DAL_DB_SERVIS(G_ConString)
        Try
            ' The result is a DataSet of several tables; only row 0 of table 0 feeds the scalar
            ' fields below.
            Dim dt As DataSet = dal.SERVISNI_NALOZI_GetByID(ID)

            If dt.Tables(0).Rows.Count > 0 Then

                Me.PROIZVOD_MODEL = GetValue(dt.Tables(0).Rows(0), "SN_PROIZVOD_MODEL")
                Me.PROIZVOD_OPREMA = GetValue(dt.Tables(0).Rows(0), "SN_PROIZVOD_OPREMA")
                Me.PROIZVOD_SERIJSKI_BROJ = GetValue(dt.Tables(0).Rows(0), "SN_PROIZVOD_SERIJSKI_BROJ")


                Me.PRILOZI = GetValue(dt.Tables(0).Rows(0), "SN_PRILOZI")
                Me.OPIS_KVARA = GetValue(dt.Tables(0).Rows(0), "SN_OPIS_KVARA")
                Me.NAPOMENA = GetStringValue(dt.Tables(0).Rows(0), "SN_NAPOMENA")

                Me.STATUS = GetValue(dt.Tables(0).Rows(0), "SNS_NAME")
                Me.STATUS_ID = GetValue(dt.Tables(0).Rows(0), "SN_SNS_ID")

                Me.VRSTA = GetValue(dt.Tables(0).Rows(0), "SNV_NAME")
                Me.VRSTA_ID = GetValue(dt.Tables(0).Rows(0), "SN_SNV_ID")

                ' Overwrites ID with SN_ID from the row found by that same ID, so in the normal
                ' case the value does not change.
                Me.ID = GetValue(dt.Tables(0).Rows(0), "SN_ID")

                Me.BROJNALOGA = GetValue(dt.Tables(0).Rows(0), "SN_LABEL")
                Me.OFFER_ID = GetValue(dt.Tables(0).Rows(0), "OFF_ID")
                Me.OFFER_LABEL = GetValue(dt.Tables(0).Rows(0), "OFF_LABEL")
                Me.BILL_ID = GetValue(dt.Tables(0).Rows(0), "BL_ID")
                Me.BILL_LABEL = GetValue(dt.Tables(0).Rows(0), "BL_LABEL")
                Me.DATE_PRIJEM = GetValue(dt.Tables(0).Rows(0), "SN_DATUM_PRIJEMA")
                Me.DATE_FINISHED = GetValue(dt.Tables(0).Rows(0), "SN_DATUM_ZAVRSETKA")
                Me.DATE_OBAVIJESTI = GetValue(dt.Tables(0).Rows(0), "SN_DATUM_OBAVJESTI")
                Me.DATE_PICK_UP = GetValue(dt.Tables(0).Rows(0), "SN_DATUM_PREUZIMANJA")
                Me.DATE_PREDMET_KUPNJA = GetValue(dt.Tables(0).Rows(0), "SN_DATUM_KUPNJE_OPREME")
                Me.DATE_STATUSA = GetValue(dt.Tables(0).Rows(0), "SN_DATUM_STATUSA")

                Me.DATE_ROK_ISPORUKE = GetValue(dt.Tables(0).Rows(0), "SN_DATUM_ROK_ISPORUKE")
                Me.COMPANY_ID = GetValue(dt.Tables(0).Rows(0), "SN_COMPANY_ID")
                Me.CONTACT_ID = GetValue(dt.Tables(0).Rows(0), "SN_CONTACT_ID")
                Me.COMPANY_NAME = GetValue(dt.Tables(0).Rows(0), "CompanyName")

                Me.CONTACT_NAME = GetValue(dt.Tables(0).Rows(0), "CONTACT_NAME")
                Me.PRICE = GetValue(dt.Tables(0).Rows(0), "BL_PRICE")
                Me.PDV = GetValue(dt.Tables(0).Rows(0), "BL_PDV")

                Me.USR_ID_CREATED = GetValue(dt.Tables(0).Rows(0), "SN_USER_ID_ZAPRIMIO")
                Me.USER_CREATED = GetValue(dt.Tables(0).Rows(0), "USER_ZAPRIMIO")

                Me.USR_ID_ODRADIO = GetValue(dt.Tables(0).Rows(0), "SN_USER_ID_ODRADIO")
                Me.USER_ODRADIO = GetValue(dt.Tables(0).Rows(0), "USER_ODRADIO")

                Me.VOZILO_ID = GetValue(dt.Tables(0).Rows(0), "SN_VOZILO_ID")

                Me.VOZILO_MODEL = GetStringValue(dt.Tables(0).Rows(0), "VZ_MODEL")
                Me.VOZILO_SASIJA = GetStringValue(dt.Tables(0).Rows(0), "VZ_SASIJA")
                Me.VOZILO = GetStringValue(dt.Tables(0).Rows(0), "VZ_REGISTRACIJA")
                Me.VOZILO_MARKA = GetStringValue(dt.Tables(0).Rows(0), "VZ_MARKA")
                Me.VOZILO_MOTOR_KODNA_OZNAKA = GetStringValue(dt.Tables(0).Rows(0), "VZ_MOTOR_KODNA_OZNAKA")
                ' VOZILO is first read as the registration, then replaced by display text. For
                ' example, registration "ZG-1" and model "M3" give "ZG-1 - M3", while an empty
                ' registration with make "MK" gives "MK - M3". Each Refresh reads VZ_REGISTRACIJA
                ' again, so the suffix never piles up across reloads.
                If Me.VOZILO = "" Then
                    Me.VOZILO = Me.VOZILO_MARKA & " - " & Me.VOZILO_MODEL
                Else
                    Me.VOZILO = Me.VOZILO & " - " & Me.VOZILO_MODEL
                End If


                Me.VLASNIK_PHONE = GetValue(dt.Tables(0).Rows(0), "VLASNIK_PHONE")

                Me.KM = GetValue(dt.Tables(0).Rows(0), "SN_KM")
                Me.LOKACIJA = GetValue(dt.Tables(0).Rows(0), "SN_LOKACIJA")
                Me.TIP_ID = GetValue(dt.Tables(0).Rows(0), "SN_TIP_ID")
                Me.USER_CREATED_OZNAKA = GetStringValue(dt.Tables(0).Rows(0), "USER_ZAPRIMIO_OZNAKA")
                Me.USER_ODRADIO_OZNAKA = GetStringValue(dt.Tables(0).Rows(0), "USER_ODRADIO_OZNAKA")
                Me.NAPOMENA_INTERNA = GetStringValue(dt.Tables(0).Rows(0), "SN_NAPOMENA_INTERNAL")
                Me.PRIJAMNI_BROJ = GetStringValue(dt.Tables(0).Rows(0), "SN_PRIJEMNI_BROJ")

                Me.IZDATNICA_ID = GetValue(dt.Tables(0).Rows(0), "IZDATNICA_ID")
                Me.IZDATNICA = GetStringValue(dt.Tables(0).Rows(0), "IZDATNICA_LABEL")

                Me.SO_ID = GetValue(dt.Tables(0).Rows(0), "SO_ID")
                Me.SO_LABEL = GetStringValue(dt.Tables(0).Rows(0), "SO_LABEL")

                Me.RN_PARENT_ID = GetValue(dt.Tables(0).Rows(0), "SN_SN_ID_PARENT")
                Me.RN_PARENT_LABEL = GetStringValue(dt.Tables(0).Rows(0), "RN_PARENT_LABEL")

                Me.STROJ_ID = GetValue(dt.Tables(0).Rows(0), "SN_STROJ_ID")
                Me.STROJ_NAZIV = GetStringValue(dt.Tables(0).Rows(0), "STROJ_NAZIV")
                Me.PARTNER_NAME = GetStringValue(dt.Tables(0).Rows(0), "PARTNER_NAME")
                Me.SN_PARTNER_NARUDZBA_BR = GetStringValue(dt.Tables(0).Rows(0), "SN_PARTNER_NARUDZBA_BR")
                Me.DATE_CREATED = GetValue(dt.Tables(0).Rows(0), "SN_DATE_CREATED")

                Me.EQUIPMENT_ID = GetValue(dt.Tables(0).Rows(0), "SN_EQ_ID")
                Me.EQUIPMENT_NAME = GetStringValue(dt.Tables(0).Rows(0), "EQUIPMENT_NAME")
                Me.EQUIPMENT_MAIN_ID = GetValue(dt.Tables(0).Rows(0), "SN_EQ_MAIN_ID")
                Me.EQUIPMENT_MAIN_NAME = GetStringValue(dt.Tables(0).Rows(0), "EQUIPMENT_MAIN_NAME")
                Me.ID_U = GetValue(dt.Tables(0).Rows(0), "SN_ID_U")


                Me.ART_NORMATIV_ID = GetValue(dt.Tables(0).Rows(0), "SN_ART_NORMATIV_ID")
                Me.ARTICAL_NORMATIV_NAME = GetStringValue(dt.Tables(0).Rows(0), "ARTICAL_NORMATIV_NAME")
                Me.ART_COUNT = GetValue(dt.Tables(0).Rows(0), "SN_ART_COUNT")
                Me.ART_ID = GetValue(dt.Tables(0).Rows(0), "NORM_ARTIKAL_ID")


                Me.SN_SOA_ID = GetValue(dt.Tables(0).Rows(0), "SN_SOA_ID")

                Me.PARTNER_EMAIL = GetStringValue(dt.Tables(0).Rows(0), "PARTNER_EMAIL")

                Me.OrganisationUnitID = GetValue(dt.Tables(0).Rows(0), "SN_OU_ID")
                Me.OrganisationUnit = GetStringValue(dt.Tables(0).Rows(0), "OU_NAME")

                Me.SNV_SKLAD_ID_GOTOVI_PROIZVODI = GetValue(dt.Tables(0).Rows(0), "SNV_SKLAD_ID_GOTOVI_PROIZVODI")
                Me.SNV_SKLAD_ID_REPRO_MATERIAL = GetValue(dt.Tables(0).Rows(0), "SNV_SKLAD_ID_REPRO_MATERIAL")
                Me.SNV_SKLAD_ID_TRANZIT_PROIZVODNJA = GetValue(dt.Tables(0).Rows(0), "SNV_SKLAD_ID_TRANZIT_PROIZVODNJA")
                Me.SNV_MT_ID = GetValue(dt.Tables(0).Rows(0), "SNV_MT_ID")
                Me.SNV_PROF_CEN_ID = GetValue(dt.Tables(0).Rows(0), "SNV_PROF_CEN_ID")

                Me.SN_OPIS_DG = GetStringValue(dt.Tables(0).Rows(0), "SN_OPIS_DG")
                Me.SN_OPIS_TH = GetStringValue(dt.Tables(0).Rows(0), "SN_OPIS_TH")
                Me.SN_OPIS_KON = GetStringValue(dt.Tables(0).Rows(0), "SN_OPIS_KON")
                Me.REZERVACIJA_ID = GetValue(dt.Tables(0).Rows(0), "SN_REZERVACIJA_ID")

                Me.CONTACT_BIRTHDATE = GetValue(dt.Tables(0).Rows(0), "BIRTHDATE")
                ' Keeps the whole header table, so columns that are not copied into fields stay
                ' reachable through dtZaglavlje.
                Me.dtZaglavlje = dt.Tables(0)
                Me.dtArticals = dt.Tables(1)
                ' Each optional table is assigned only when the DataSet has that many tables. When
                ' a table is missing, its field keeps its earlier value, which on a fresh object
                ' is Nothing. Methods that loop over these tables, such as Get_Otvoreno_Iznos with
                ' dtZatvaranja, then have nothing to read.
                If dt.Tables.Count > 2 Then
                    Me.dtOperacije = dt.Tables(2)
                End If
                If dt.Tables.Count > 3 Then
                    Me.dtJournals = dt.Tables(3)
                End If
                If dt.Tables.Count > 4 Then
                    Me.dtDocumentCounts = dt.Tables(4)
                End If
                If dt.Tables.Count > 5 Then
                    Me.dtZatvaranja = dt.Tables(5)
                End If

                If dt.Tables.Count > 6 Then
                    Me.dtEquipments = dt.Tables(6)
                End If
            End If
        Catch ex As Exception
            ' Rethrows as a plain Exception that carries the same message and the caught
            ' exception's InnerException, so callers of every data method here handle one
            ' exception type.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
#End Region

#Region "properties"
    Private m_ID As Integer
    ''' <summary>
    ''' ID_U is the Guid key of the order. The parameterless constructor sets it to a new Guid and
    ''' Refresh loads it from SN_ID_U. Delete uses it instead of ID when equipment mode is on.
    ''' </summary>
    Public ID_U As Guid
    Private m_BILL_LABEL As String
    Private m_BILL_ID As Integer
    ''' <summary>
    ''' Display text that joins company and contact. Company "A" and contact "B" give "A - B". An
    ''' empty or Nothing company returns the contact name alone, which may itself be Nothing.
    ''' </summary>
    Public ReadOnly Property COMPANY_NAME_CONTACT_NAME As String
        Get
            If String.IsNullOrEmpty(m_COMPANY_NAME) Then
                Return m_CONTACT_NAME
            End If
            Return m_COMPANY_NAME & " - " & m_CONTACT_NAME
        End Get
    End Property

    Public Property BILL_LABEL As String
        Get
            Return m_BILL_LABEL
        End Get
        Set(value As String)
            m_BILL_LABEL = value
        End Set
    End Property

    Public Property BILL_ID As Integer
        Get
            Return m_BILL_ID
        End Get
        Set(value As Integer)
            m_BILL_ID = value
        End Set
    End Property

    Private m_USR_ID_ODRADIO As Integer
    Private m_USER_ODRADIO As String
    Public USER_ODRADIO_OZNAKA As String
    Public Property USER_ODRADIO As String
        Get
            Return m_USER_ODRADIO
        End Get
        Set(value As String)
            m_USER_ODRADIO = value
        End Set
    End Property

    Public Property USR_ID_ODRADIO As Integer
        Get
            Return m_USR_ID_ODRADIO
        End Get
        Set(value As Integer)
            m_USR_ID_ODRADIO = value
        End Set
    End Property

    Private m_BROJNALOGA As String
    Public Property BROJNALOGA As String
        Get
            Return m_BROJNALOGA
        End Get
        Set(value As String)
            m_BROJNALOGA = value
        End Set
    End Property


    ''' <summary>
    ''' Refresh never fills dtImput or dtImputEquipments; they stay Nothing until some caller
    ''' assigns them.
    ''' </summary>
    Private m_dtImput As DataTable
    Public Property dtImput As DataTable
        Get
            Return m_dtImput
        End Get
        Set(value As DataTable)
            m_dtImput = value
        End Set
    End Property
    Public dtImputEquipments As DataTable
    Public dtZaglavlje As DataTable
    Public dtOperacije As DataTable
    Public dtJournals As DataTable
    Public dtDocumentCounts As DataTable
    Public dtZatvaranja As DataTable
    Public dtEquipments As DataTable

    Private m_USER_CREATED As String
    Public USER_CREATED_OZNAKA As String
    Public Property USER_CREATED As String
        Get
            Return m_USER_CREATED
        End Get
        Set(value As String)
            m_USER_CREATED = value
        End Set
    End Property

    Private m_USR_ID_CREATED As Integer
    Public Property USR_ID_CREATED As Integer
        Get
            Return m_USR_ID_CREATED
        End Get
        Set(value As Integer)
            m_USR_ID_CREATED = value
        End Set
    End Property


    Private m_VRSTA_ID As Integer
    Private m_VRSTA As String
    Public Property VRSTA As String
        Get
            Return m_VRSTA
        End Get
        Set(value As String)
            m_VRSTA = value
        End Set
    End Property

    Public Property VRSTA_ID As Integer
        Get
            Return m_VRSTA_ID
        End Get
        Set(value As Integer)
            m_VRSTA_ID = value
        End Set
    End Property

    Private m_STATUS_ID As Integer
    Private m_STATUS As String
    Public Property STATUS As String
        Get
            Return m_STATUS
        End Get
        Set(value As String)
            m_STATUS = value
        End Set
    End Property

    Public Property STATUS_ID As Integer
        Get
            Return m_STATUS_ID
        End Get
        Set(value As Integer)
            m_STATUS_ID = value
        End Set
    End Property

    Private m_OFFER_LABEL As String
    Public Property OFFER_LABEL As String
        Get
            Return m_OFFER_LABEL
        End Get
        Set(value As String)
            m_OFFER_LABEL = value
        End Set
    End Property

    Private m_COMPANY_NAME As String
    Public Property COMPANY_NAME As String
        Get
            Return m_COMPANY_NAME
        End Get
        Set(value As String)
            m_COMPANY_NAME = value
        End Set
    End Property


    Private m_COMPANY_ID As Integer
    Public Property COMPANY_ID As Integer
        Get
            Return m_COMPANY_ID
        End Get
        Set(value As Integer)
            m_COMPANY_ID = value
        End Set
    End Property
    Private m_CONTACT_NAME As String
    Public Property CONTACT_NAME As String
        Get
            Return m_CONTACT_NAME
        End Get
        Set(value As String)
            m_CONTACT_NAME = value
        End Set
    End Property

    ''' <summary>
    ''' CONTACT_ID is a Guid, so comparing it with Nothing in GetBillMail tests against Guid.Empty.
    ''' </summary>
    Private m_CONTACT_ID As Guid
    Public Property CONTACT_ID As Guid
        Get
            Return m_CONTACT_ID
        End Get
        Set(value As Guid)
            m_CONTACT_ID = value
        End Set
    End Property
    Public CONTACT_BIRTHDATE As Date

    Private m_PRICE As Double
    Public Property PRICE As Double
        Get
            Return m_PRICE
        End Get
        Set(value As Double)
            m_PRICE = value
        End Set
    End Property

    Private m_PDV As Double
    Public Property PDV As Double
        Get
            Return m_PDV
        End Get
        Set(value As Double)
            m_PDV = value
        End Set
    End Property

    ''' <summary>
    ''' Refresh never assigns PRICE_TOTAL or IsActive; they hold only what callers set.
    ''' </summary>
    Private m_PRICE_TOTAL As Double
    Public Property PRICE_TOTAL As Double
        Get
            Return m_PRICE_TOTAL
        End Get
        Set(value As Double)
            m_PRICE_TOTAL = value
        End Set
    End Property

    Private m_IsActive As Boolean
    Public Property IsActive As Boolean
        Get
            Return m_IsActive
        End Get
        Set(value As Boolean)
            m_IsActive = value
        End Set
    End Property


    Private m_dtArticals As DataTable
    Public Property dtArticals As DataTable
        Get
            Return m_dtArticals
        End Get
        Set(value As DataTable)
            m_dtArticals = value
        End Set
    End Property
    Public Property ID As Integer
        Get
            Return m_ID
        End Get
        Set(value As Integer)
            m_ID = value
        End Set
    End Property

    Private m_OFFER_ID As Integer
    Public Property OFFER_ID As Integer
        Get
            Return m_OFFER_ID
        End Get
        Set(value As Integer)
            m_OFFER_ID = value
        End Set
    End Property
    Private m_DATE_OBAVIJESTI As Date
    Public Property DATE_OBAVIJESTI As Date
        Get
            Return m_DATE_OBAVIJESTI
        End Get
        Set(value As Date)
            m_DATE_OBAVIJESTI = value
        End Set
    End Property
    Private m_DATE_PRIJEM As Date
    Public Property DATE_PRIJEM As Date
        Get
            Return m_DATE_PRIJEM

        End Get
        Set(value As Date)
            m_DATE_PRIJEM = value

        End Set
    End Property
    Public PROIZVOD_OPREMA As String
    Public PROIZVOD_MODEL As String
    Public PROIZVOD_SERIJSKI_BROJ As String
    Public PRILOZI As String
    Public OPIS_KVARA As String
    Public NAPOMENA As String
    Private m_DATE_PREDMET_KUPNJA As Date
    Public Property DATE_PREDMET_KUPNJA As Date
        Get
            Return m_DATE_PREDMET_KUPNJA
        End Get
        Set(value As Date)
            m_DATE_PREDMET_KUPNJA = value
        End Set
    End Property

    Private m_DATE_FINISHED As Date
    Public Property DATE_FINISHED As Date
        Get
            Return m_DATE_FINISHED
        End Get
        Set(value As Date)
            m_DATE_FINISHED = value
        End Set
    End Property

    Private m_DATE_PICK_UP As Date
    Public Property DATE_PICK_UP As Date
        Get
            Return m_DATE_PICK_UP
        End Get
        Set(value As Date)
            m_DATE_PICK_UP = value
        End Set
    End Property
    Public DATE_STATUSA As Date
    Public VOZILO As String
    Public VOZILO_MODEL As String
    Public VOZILO_SASIJA As String
    Public VLASNIK_PHONE As String
    Public VOZILO_MARKA As String
    Public VOZILO_ID As Integer
    Public VOZILO_MOTOR_KODNA_OZNAKA As String
    Public KM As Double
    Public LOKACIJA As String
    Public TIP_ID As Integer
    Public NAPOMENA_INTERNA As String
    Public PRIJAMNI_BROJ As String
    ''' <summary>
    ''' Refresh loads only REZERVACIJA_ID. REZERVACIJA, like NALOG_VPI below, is never assigned in
    ''' this class.
    ''' </summary>
    Public REZERVACIJA As String
    Public REZERVACIJA_ID As Integer

    Public IZDATNICA As String
    Public IZDATNICA_ID As Integer
    Public SO_LABEL As String
    Public SO_ID As Integer
    Public SN_SOA_ID As Integer

    Public RN_PARENT_LABEL As String
    Public RN_PARENT_ID As Integer

    Public DATE_ROK_ISPORUKE As Date

    Public SN_PARTNER_NARUDZBA_BR As String
    Public STROJ_NAZIV As String
    Public STROJ_ID As Integer

    Public PARTNER_NAME As String
    Public DATE_CREATED As Date
    Public NALOG_VPI As Double
    Public EQUIPMENT_ID As Guid
    Public EQUIPMENT_NAME As String
    Public EQUIPMENT_MAIN_ID As Guid
    Public EQUIPMENT_MAIN_NAME As String
    Public ART_NORMATIV_ID As Integer
    Public ART_ID As Integer
    Public ARTICAL_NORMATIV_NAME As String
    Public ART_COUNT As Double
    Public OrganisationUnit As String
    Public OrganisationUnitID As Integer
    Public PARTNER_EMAIL As String

    Public SNV_SKLAD_ID_GOTOVI_PROIZVODI As Integer
    Public SNV_SKLAD_ID_REPRO_MATERIAL As Integer
    Public SNV_SKLAD_ID_TRANZIT_PROIZVODNJA As Integer
    Public SNV_MT_ID As Integer
    Public SNV_PROF_CEN_ID As Integer

    Public SN_OPIS_DG As String
    Public SN_OPIS_TH As String
    Public SN_OPIS_KON As String


    ''' <summary>
    ''' Picks the first non-empty address in a fixed order: the contact's Email, then the contact's
    ''' EmailAlternative, then the company's EMAIL. With no contact (Guid.Empty) and COMPANY_ID 0,
    ''' or with every address empty, it returns "". Any exception while loading the contact or
    ''' company is swallowed, and "" is returned.
    ''' </summary>
    Public Function GetBillMail() As String
        Dim strRes As String = ""
        Try
            If Me.CONTACT_ID <> Nothing Then
                Dim obj As New BASE_Contact(Me.CONTACT_ID)
                If obj.Email <> "" Then
                    Return obj.Email
                End If
                If obj.EmailAlternative <> "" Then
                    Return obj.EmailAlternative
                End If
            End If
            If Me.COMPANY_ID <> 0 Then
                Dim objCompany As BASE_Company = New BASE_Company(Me.COMPANY_ID, "")
                If objCompany.EMAIL <> "" Then
                    Return objCompany.EMAIL
                End If
            End If
        Catch ex As Exception

        End Try
        Return strRes
    End Function
    Public Function GetBill_EMAIL_Message() As String
        ' Passes a default body with CRLF line breaks, plus a key, to SetControlStatic, and
        ' returns that call's result unchanged.
        Dim strEmailMESS As String = SetControlStatic("Poštovani, " & Chr(13) & Chr(10) & "Vaš nalaz je u privitku mail -a." & Chr(13) & Chr(10) & "Lijep pozdrav", "MAIL_BODY ORDINACIJA", False)

        Return strEmailMESS
    End Function
    Public Function GetBill_EMAIL_SUBJECT() As String
        Dim strNAZ As String = SetControlStatic("Nalaz", "ORDINACIJA_NALAZ", False)
        ' The subject is the looked-up title, two spaces, then the order label. If the lookup
        ' yields "Nalaz" and BROJNALOGA is "SN-15", the result is "Nalaz  SN-15".
        Return strNAZ & "  " & Me.BROJNALOGA
    End Function
    ''' <summary>
    ''' Sums the discounted line value of goods rows only; rows with ART_IS_USLUGA true are skipped.
    ''' Price 100, count 2 and discount 10 give 100 * 2 * (1 - 10/100) = 180. An error, including a
    ''' Nothing dtArticals, is shown to the user, and the sum built up to that point is returned.
    ''' Math.Abs turns a negative total such as -180 into 180.
    ''' </summary>
    Public Function GET_SN_Roba_VV() As Double
        Dim dblRes As Double = 0
        Try
            Dim bolIsUsluga As Boolean

            For i = 0 To Me.m_dtArticals.Rows.Count - 1
                bolIsUsluga = GetValue(Me.m_dtArticals.Rows(i), "ART_IS_USLUGA")
                If Not bolIsUsluga Then
                    dblRes = dblRes + (GetValue(Me.m_dtArticals.Rows(i), "SNA_PRICE") * GetValue(Me.m_dtArticals.Rows(i), "SNA_COUNT") * (1 - (GetValue(Me.m_dtArticals.Rows(i), "SNA_DISCOUNT") / 100)))
                End If
            Next
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return Math.Abs(dblRes)
    End Function
    ''' <summary>
    ''' When the status-check URL setting is non-empty, the result is that base followed by "?mail="
    ''' with PARTNER_EMAIL and "&amp;bsn=" with BROJNALOGA. An empty setting gives "". If building
    ''' the string throws, the bare setting is returned instead.
    ''' </summary>
    Public Function Get_QR_CODE_TXT() As String
        Try
            Dim strResult = ""
            If G_Postavke_DB.SER_STATUS_CHECK_URL <> "" Then
                strResult = G_Postavke_DB.SER_STATUS_CHECK_URL + "?mail=" + Me.PARTNER_EMAIL + "&bsn=" + Me.BROJNALOGA
            Else

            End If
            Return strResult
        Catch
            Return G_Postavke_DB.SER_STATUS_CHECK_URL
        End Try
    End Function
    ''' <summary>
    ''' Counts goods rows, skipping service rows. For example, three article rows with one service
    ''' give 2. On error the message is shown and the count so far is returned.
    ''' </summary>
    Public Function GET_SN_Roba_count() As Double
        Dim dblRes As Double = 0
        Try
            Dim bolIsUsluga As Boolean

            For i = 0 To Me.m_dtArticals.Rows.Count - 1
                bolIsUsluga = GetValue(Me.m_dtArticals.Rows(i), "ART_IS_USLUGA")
                If Not bolIsUsluga Then
                    dblRes = dblRes + 1
                End If
            Next
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return Math.Abs(dblRes)
    End Function
    ''' <summary>
    ''' Loads the warehouse documents filtered by this order's ID. It adds NV only for rows whose
    ''' SDZ_DOCUMENT_ID equals 2 and returns the absolute value of the sum. A failed query shows the
    ''' message and returns 0 or the partial sum.
    ''' </summary>
    Public Function GET_SN_IZDATNICE_IZNOS_NABAVA() As Double
        Dim dblRes As Double = 0
        Try
            Dim dal As New DAL_DB_SKL_DOC(G_ConString)
            Dim filter As New BASE_FILTER
            filter.SERVISNI_NALOG_ID = Me.ID
            Dim dt As DataTable = dal.RM_SKL_DOK_GetBy_FILTER(filter)


            For i = 0 To dt.Rows.Count - 1
                If GetValue(dt.Rows(i), "SDZ_DOCUMENT_ID") = 2 Then
                    dblRes = dblRes + GetValue(dt.Rows(i), "NV")
                End If
            Next
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return Math.Abs(dblRes)
    End Function

#End Region

#Region "methods"

    ''' <summary>
    ''' The local setting wins over the database setting, and surrounding spaces are trimmed. The
    ''' base folder must already exist, or the result is "". A per-order subfolder named after ID is
    ''' appended and created when missing; for example, base "D:\N" and ID 42 give "D:\N\42". If
    ''' both settings are blank, the result is "". When creation returns iCodeID -1, the result is
    ''' also "". If an exception occurs, its message is shown and strPath is returned as built so
    ''' far.
    ''' </summary>
    Public Function GetDocumentPath() As String
        Dim strPath = ""
        Try
            If String.IsNullOrWhiteSpace(G_Postavke_LOCAL.SER_PATH_LOCAL_NALOZI) Then
                strPath = G_Postavke_DB.SER_NALOZI_PATH.Trim
            Else
                strPath = G_Postavke_LOCAL.SER_PATH_LOCAL_NALOZI.Trim
            End If
            If strPath <> "" Then
                If Not DirectoryExists(strPath) Then
                    Return ""
                Else
                    If Not strPath.EndsWith("\") Then
                        strPath = strPath & "\"
                    End If
                    strPath = strPath & Me.ID.ToString
                    Dim res As ResultStruct
                    If Not DirectoryExists(strPath) Then
                        res = CreateDirectory(strPath)
                        If res.iCodeID = -1 Then
                            Return ""
                        End If
                    End If
                    Return strPath
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Return strPath
    End Function
    ''' <summary>
    ''' With a vehicle linked (VOZILO_ID not 0), the vehicle's own description is used. Otherwise it
    ''' joins the product lines that are non-empty with CRLF. The Trim before the serial-number line
    ''' and the final Trim remove the leading CRLF left when the first line is missing. KM compared
    ''' with Nothing means KM is not 0, so a zero reading adds no line. Errors are swallowed, and
    ''' the text built so far is returned trimmed.
    ''' </summary>
    Public Function GetPredmetServisaData() As String
        Dim strRes As String = ""
        Try


            If Me.VOZILO_ID <> 0 Then
                Dim objVozilo As cls_Vozilo = New cls_Vozilo(Me.VOZILO_ID)
                strRes = objVozilo.GetVoziloData()
            Else
                If Me.PROIZVOD_OPREMA <> "" Then
                    strRes = "Predmet servisa: " & Me.PROIZVOD_OPREMA
                End If
                If Me.PROIZVOD_MODEL <> "" Then
                    strRes = strRes & Chr(13) & Chr(10) & "Model: " & Me.PROIZVOD_MODEL
                End If
                If Me.PROIZVOD_SERIJSKI_BROJ <> "" Then
                    strRes = strRes.Trim
                    strRes = strRes & Chr(13) & Chr(10) & "Serijski broj: " & Me.PROIZVOD_SERIJSKI_BROJ
                End If
            End If
            If Me.KM <> Nothing Then
                strRes = strRes & Chr(13) & Chr(10) & SetControlStatic("Kilometri", "SER_PREDMET_STANJE_BROJILA", True) & DoubleToString(Me.KM)

            End If

        Catch ex As Exception

        End Try
        Return strRes.Trim
    End Function

    ''' <summary>
    ''' Uses the user in USR_ID_ODRADIO and returns that user's Email, otherwise the
    ''' EmailAlternative. It returns "" when the ID is 0, both addresses are empty, or loading
    ''' throws.
    ''' </summary>
    Public Function GetOdgovornaOsobaMail() As String
        Dim strRes As String = ""
        Try
            If Not Me.USR_ID_ODRADIO.Equals(0) Then
                Dim objContact As BASE_User = New BASE_User(Me.USR_ID_ODRADIO)
                If objContact.Email <> "" Then
                    Return objContact.Email
                End If
                If objContact.EmailAlternative <> "" Then
                    Return objContact.EmailAlternative
                End If
            End If
        Catch ex As Exception

        End Try
        Return strRes
    End Function

    ''' <summary>
    ''' Runs lookup action 107 in a modal frm_BASE_DB_Get, filtered by this order's ID. On success
    ''' the form's ResObj is returned as the DataTable. On failure the form's error text is shown
    ''' and Nothing is returned, and the form is disposed on both of these paths.
    ''' </summary>
    Public Function GET_MATERIJAL_BY_NORMATIV() As DataTable
        Try

            Dim frmDB As New frm_BASE_DB_Get

            Dim filter As New BASE_FILTER
            filter.SERVISNI_NALOG_ID = Me.ID
            frmDB.SetAction(107, filter)
            frmDB.ShowDialog()
            If frmDB.isOK Then
                Dim dt As DataTable = frmDB.ResObj
                frmDB.Dispose()
                Return dt
            Else
                MessageBox.Show(frmDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                frmDB.Dispose()
                Return Nothing
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return Nothing
        End Try
    End Function
#End Region
    ''' <summary>
    ''' Loads the order at once. If no row matches iID, ID keeps iID, ID_U stays Guid.Empty and
    ''' every other field stays at its default.
    ''' </summary>
    Sub New(ByVal iID As Integer)
        Me.ID = iID
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' For a new, unsaved order, ID stays 0 until Insert sets it from the database, and ID_U gets a
    ''' fresh Guid right away.
    ''' </summary>
    Sub New()
        Me.ID_U = Guid.NewGuid()
    End Sub

    Public Function GetUnrelesedOperacijaArticals() As DataTable
        Dim dal As New DAL_DB_SERVIS(G_ConString)
        Try
            ' The data-layer result is returned as it comes, with no check for Nothing or for an
            ' empty table.
            Dim dt As DataTable = dal.SERVISNINALOZI_OPERACIJE_ARTIKLI_NotRelesedArticalsGetBy_SN_ID(Me.ID)

            Return dt
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sums TOTAL_MPC over every article row, services included, unlike GET_SN_Roba_VV. dtArticals
    ''' must already be loaded by Refresh; otherwise the loop fails and the error is rethrown.
    ''' </summary>
    Public Function Get_Total_MPC_Iznos() As Double
        Dim dblRes As Double = 0
        Dim dal As New DAL_DB_SERVIS(G_ConString)
        Try
            For i = 0 To Me.dtArticals.Rows.Count - 1
                dblRes = dblRes + GetValue(Me.dtArticals.Rows(i), "TOTAL_MPC")
            Next
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dblRes
    End Function
    ''' <summary>
    ''' The open amount is the article total minus the sum of ZAT_IZNOS over dtZatvaranja. A total
    ''' of 500 with closures of 200 and 100 leaves 200. A result below zero is returned as it is,
    ''' without Math.Abs.
    ''' </summary>
    Public Function Get_Otvoreno_Iznos() As Double
        Dim dblRes As Double = 0
        Dim dblZatvoreno As Double = 0
        Dim dal As New DAL_DB_SERVIS(G_ConString)
        Try
            dblRes = Get_Total_MPC_Iznos()
            For i = 0 To Me.dtZatvaranja.Rows.Count - 1
                dblZatvoreno = dblZatvoreno + GetValue(Me.dtZatvaranja.Rows(i), "ZAT_IZNOS")
            Next
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dblRes - dblZatvoreno
    End Function
    ''' <summary>
    ''' The insert returns the new key, which replaces ID before Refresh. Refresh then reloads the
    ''' object from what was stored under that key.
    ''' </summary>
    Public Sub Insert()
        Dim dal As New DAL_DB_SERVIS(G_ConString)
        Try
            Me.ID = dal.SERVISNI_NALOZI_Insert(Me)
            Me.Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the current fields, then reloads so that joined text such as status and type names
    ''' matches the stored IDs.
    ''' </summary>
    Public Sub Update()
        Dim dal As New DAL_DB_SERVIS(G_ConString)
        Try
            dal.SERVISNI_NALOZI_Update(Me)
            Me.Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike Update, this does not call Refresh, so text fields such as STATUS keep their old
    ''' values until the caller reloads.
    ''' </summary>
    Public Sub UpdateStatus()
        Dim dal As New DAL_DB_SERVIS(G_ConString)
        Try
            dal.SERVISNI_NALOZI_UpdateStatus(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' In equipment mode the order is deleted by its Guid key through the call without the order
    ''' check. Otherwise it is deleted by ID, and a return of -1 shows the message that only the
    ''' last order may be deleted. This object's fields are not cleared either way.
    ''' </summary>
    Sub Delete()
        Dim dal As New DAL_DB_SERVIS(G_ConString)
        Try
            If G_Postavke_DB.SER_EQUIPMENT_MODE Then
                dal.SERVISNI_NALOZI_Delete_NoOrderCheck(Me.ID_U)
            Else
                If dal.SERVISNI_NALOZI_Delete(Me.ID) = -1 Then
                    MessageBox.Show(GetErrorMessage("Dozvoljeno je brisanje samo zadnjeg naloga!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Has an event-handler signature, so it can be wired straight to a UI event; sender and e are
    ''' not used. It loads the export data with action 515 for this order ID, asks for a target
    ''' folder and writes a .px file there. Cancelling the folder dialog disposes both dialogs and
    ''' exits without writing.
    ''' </summary>
    Public Sub Export_To_px_file(sender As Object, e As EventArgs)
        Try
            Dim filter As New BASE_FILTER
            filter.ID = Me.ID
            Dim frmDb As New frm_BASE_DB_Get
            frmDb.SetAction(515, filter)
            frmDb.ShowDialog()
            If frmDb.isOK Then
                Dim strPath As String
                Dim strFileName As String
                Dim ofd As New FolderBrowserDialog
                If ofd.ShowDialog() = DialogResult.OK Then
                    strPath = ofd.SelectedPath
                Else
                    ofd.Dispose()
                    frmDb.Dispose()
                    Exit Sub
                End If

                ' The name is "SN_", the label passed through RemoveFileIlegalCharacters,
                ' "_Export_", then the current time as dd_MM_yyyy_HH_mm_ss. The seconds-level
                ' timestamp keeps repeated exports of the same order apart.
                strFileName = strPath & "\SN_" & RemoveFileIlegalCharacters(Me.BROJNALOGA.Trim) & "_Export_" & Now.ToString("dd_MM_yyyy_HH_mm_ss") & ".px"

                Export_SN_ToProduxDocument(strFileName, frmDb.ResObj)
                ' Resets the wait cursor to the default before the success message box is shown.
                System.Windows.Forms.Cursor.Current = Cursors.Default
                MessageBox.Show("File uspješno kreiran! Ime file-a:" & vbNewLine & strFileName, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(frmDb.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End If

            frmDb.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
