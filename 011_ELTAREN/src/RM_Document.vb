' Keeps one stock document header in public fields, loads it by id through the data layer and
' writes it back; two smaller classes do the same for a warehouse record and for one
' dependent-cost line of a document. Every method creates its own data-access object and fills
' fields from the first row returned, leaving them as they were when no row comes back. On
' RM_Document, Insert and Update write, reload with Refresh, then call AutoTransferProlazno.
' Delete calls it only when the data layer accepted the delete. AutoTransfer reads the shared
' globals G_SKLADISTA and G_RM_POSTAVKE and loads either one when it is Nothing.
Imports DRATATO

Public Class RM_Document
    Public oDB As DAL_DB_MATERIAL
    Public dsAccount As DataSet

    ' DATA ZD SKL
    Public DOC_ZAGLAVLJE_ID As Integer
    Public DOC_ZAGLAVLJE_LABEL As String

    Public DOC_ZAGLAVLJE_STORNED_ID As Integer
    Public DOC_ZAGLAVLJE_STORNED_LABEL As String

    Public DOC_ZAGLAVLJE_STORNED_BY_ID As Integer
    Public DOC_ZAGLAVLJE_STORNED_BY_LABEL As String

    Public DESCRIPTION As String

    Public COMPANY_ID As Integer
    Public COMPANY_NAME As String

    Public CONTACT_ID As Guid
    Public CONTACT_NAME As String

    Public SKLADISTE_ID As Integer
    Public SKLADISTE_NAME As String

    Public SKLADISTE_ID_2 As Integer
    Public SKLADISTE_NAME_2 As String

    Public DOCUMENT_ID As Integer
    Public DOCUMENT_NAME As String

    Public BILL_ID As Integer
    Public BILL_LABEL As String

    Public SO_ID As Integer
    Public SO_LABEL As String

    Public SERVISNI_NALOG_ID As Integer
    Public SERVISNI_NALOG_LABEL As String

    Public INVENTURA_ID As Integer
    Public INVENTURA_LABEL As String

    Public DATE_CREATED As Date
    Public DATE_DOCUMENT As Date
    Public DATE_PARTNER_DOCUMENT As Date
    Public PARTNER_DOCUMENT_NAZIV As String
    Public SDZ_DOCUMENT_NAME_EXTERNAL As String
    Public IS_OTPREMNICA As Boolean

    Public PRICE As Double
    Public PRICE_TOTAL As Double
    ''' <summary>
    ''' Filled by Refresh from the second table of the header query; dtZaglavlje, dtZavisniTroskovi
    ''' and dtUlazniRacunStavke take the first, third and fourth, so the query must return at least
    ''' four tables.
    ''' </summary>
    Public dtStavke As DataTable
    Public dtZaglavlje As DataTable

    Public dtZavisniTroskovi As DataTable
    Public dtUlazniRacunStavke As DataTable

    Public dtImputStavke As DataTable
    Public dtImputZavisniTroskovi As DataTable

    Public BROJ As Integer

    Public USR_ID_CREATED As Integer
    Public USER_CREATED As String

    Public PROFITNI_CENTAR_ID As Integer
    Public PROFITNI_CENTAR As String

    Public ULAZNI_RACUN_ID As Integer
    Public ULAZNI_RACUN_LABEL As String
    Public ULAZNI_RACUN_IZNOS_MPC As Double
    Public ULAZNI_RACUN_IZNOS_VPC As Double
    Public ULAZNI_RACUN_IZNOS_TAX As Double
    Public ULAZNI_RACUN_VALUTA As Date
    Public ULAZNI_RACUN_NACIN_PLACANJA As String
    Public ULAZNI_RACUN_COMPANY_ID As Integer


    Public VALUTA_NAZIV As String
    Public VALUTA_TECAJ As Double
    Public VALUTA_ID As Integer

    Public WO_ID As Integer
    Public WO_LABEL As String

    Public MJESTO_TROSKA_ID As Integer
    Public MJESTO_TROSKA_NAZIV As String

    Public IS_OTKUPNI_BLOK As Boolean

    Public STROJ_ID As Integer
    Public STROJ As String
    Public DELIVERY_LOCATION As String

    Public SDZ_IS_EXPORTED As Boolean

    ''' <summary>
    ''' Reloads every header field from the row whose id is DOC_ZAGLAVLJE_ID, so DOC_ZAGLAVLJE_ID
    ''' must be set before the call. Insert, Update and AutoTransfer all depend on it to bring in
    ''' values the database assigns, such as BROJ and the labels.
    ''' </summary>
    Public Sub Refresh()
        Dim oDB As DAL_DB_SKL_DOC = New DAL_DB_SKL_DOC(G_ConString)
        Try

            Dim ds As DataSet = oDB.RM_SKL_DOK_ZAGLAVLJE_GetByID(DOC_ZAGLAVLJE_ID)

            ' With no matching row, nothing is assigned and the four DataTable fields keep their
            ' earlier references. For example, Refresh on id 0 of a new object leaves every field
            ' at its default.
            If ds.Tables(0).Rows.Count > 0 Then

                ' All values come from the first row only; any further rows in the first table are
                ' ignored.
                Me.DOC_ZAGLAVLJE_ID = GetValue(ds.Tables(0).Rows(0), "SDZ_ID")
                Me.DOC_ZAGLAVLJE_LABEL = GetValue(ds.Tables(0).Rows(0), "SDZ_LABEL")

                Me.DOC_ZAGLAVLJE_STORNED_BY_ID = GetValue(ds.Tables(0).Rows(0), "STORNED_BY_DOCUMNT_ID")
                Me.DOC_ZAGLAVLJE_STORNED_BY_LABEL = GetValue(ds.Tables(0).Rows(0), "STORNED_BY_DOCUMNT_LABEL")

                Me.DOC_ZAGLAVLJE_STORNED_ID = GetValue(ds.Tables(0).Rows(0), "SDZ_STORN_DOCUMENT_ID")
                Me.DOC_ZAGLAVLJE_STORNED_LABEL = GetValue(ds.Tables(0).Rows(0), "STORNED_DOCUMNT_LABEL")

                Me.COMPANY_ID = GetValue(ds.Tables(0).Rows(0), "SDZ_COMPANY_ID")
                Me.CONTACT_ID = GetValue(ds.Tables(0).Rows(0), "SDZ_CONTACT_ID")

                Me.COMPANY_NAME = GetValue(ds.Tables(0).Rows(0), "CompanyName")
                Me.CONTACT_NAME = GetValue(ds.Tables(0).Rows(0), "Kontakt")

                Me.SKLADISTE_ID = GetValue(ds.Tables(0).Rows(0), "SDZ_SKL_ID")
                Me.SKLADISTE_ID_2 = GetValue(ds.Tables(0).Rows(0), "SDZ_SKL_ID_2")

                Me.SKLADISTE_NAME = GetValue(ds.Tables(0).Rows(0), "SKL_NAME")
                Me.SKLADISTE_NAME_2 = GetValue(ds.Tables(0).Rows(0), "SKL_NAME_2")


                Me.DOCUMENT_ID = GetValue(ds.Tables(0).Rows(0), "SDZ_DOCUMENT_ID")
                Me.DOCUMENT_NAME = GetValue(ds.Tables(0).Rows(0), "SD_NAZIV")

                Me.USR_ID_CREATED = GetValue(ds.Tables(0).Rows(0), "SDZ_USR_ID_CREATED")
                Me.USER_CREATED = GetValue(ds.Tables(0).Rows(0), "USER_CREATED")

                Me.DATE_PARTNER_DOCUMENT = GetValue(ds.Tables(0).Rows(0), "SDZ_DATE_DOCUMENT_PARTNER")
                Me.DATE_DOCUMENT = GetValue(ds.Tables(0).Rows(0), "SDZ_DATE_DOCUMENT")
                Me.DATE_CREATED = GetValue(ds.Tables(0).Rows(0), "SDZ_DATE_CREATED")
                Me.PARTNER_DOCUMENT_NAZIV = GetValue(ds.Tables(0).Rows(0), "SDZ_PARTNER_DOCUMENT_NAME")

                Me.DESCRIPTION = GetValue(ds.Tables(0).Rows(0), "SDZ_DESCRIPTION")

                Me.PROFITNI_CENTAR_ID = GetValue(ds.Tables(0).Rows(0), "SDZ_PC_ID")
                Me.PROFITNI_CENTAR = GetStringValue(ds.Tables(0).Rows(0), "PROFITNI_CENTAR")


                Me.PRICE = GetValue(ds.Tables(0).Rows(0), "SDZ_PRICE")

                Me.BILL_ID = GetValue(ds.Tables(0).Rows(0), "SDZ_BILL_ID")
                Me.BILL_LABEL = GetStringValue(ds.Tables(0).Rows(0), "BL_LABEL")

                Me.SO_ID = GetValue(ds.Tables(0).Rows(0), "SDZ_SO_ID")
                Me.SO_LABEL = GetValue(ds.Tables(0).Rows(0), "SO_LABEL")

                Me.SERVISNI_NALOG_ID = GetValue(ds.Tables(0).Rows(0), "SDZ_SN_ID")
                Me.SERVISNI_NALOG_LABEL = GetValue(ds.Tables(0).Rows(0), "SN_LABEL")

                Me.INVENTURA_ID = GetValue(ds.Tables(0).Rows(0), "SDZ_INV_ID")
                Me.INVENTURA_LABEL = GetValue(ds.Tables(0).Rows(0), "SI_LABEL")

                Me.BROJ = GetValue(ds.Tables(0).Rows(0), "SDZ_BROJ")

                Me.ULAZNI_RACUN_ID = GetValue(ds.Tables(0).Rows(0), "UR_ID")
                Me.ULAZNI_RACUN_LABEL = GetValue(ds.Tables(0).Rows(0), "UR_LABEL")
                Me.ULAZNI_RACUN_IZNOS_MPC = GetValue(ds.Tables(0).Rows(0), "TOTAL_MPC")
                Me.ULAZNI_RACUN_IZNOS_TAX = GetValue(ds.Tables(0).Rows(0), "TOTAL_TAX")
                Me.ULAZNI_RACUN_IZNOS_VPC = GetValue(ds.Tables(0).Rows(0), "TOTAL_VPC")
                Me.ULAZNI_RACUN_NACIN_PLACANJA = GetValue(ds.Tables(0).Rows(0), "UL_PAY_NAME")
                Me.ULAZNI_RACUN_VALUTA = GetValue(ds.Tables(0).Rows(0), "UR_DATE_VALUTA")
                Me.ULAZNI_RACUN_COMPANY_ID = GetValue(ds.Tables(0).Rows(0), "UR_COMPANY_ID")

                Me.WO_ID = GetValue(ds.Tables(0).Rows(0), "SDZ_WO_ID")
                Me.WO_LABEL = GetValue(ds.Tables(0).Rows(0), "WO_LABEL")

                Me.VALUTA_ID = GetValue(ds.Tables(0).Rows(0), "SDZ_VALUTA_ID")
                Me.VALUTA_NAZIV = GetValue(ds.Tables(0).Rows(0), "VAL_NAZIV")
                Me.VALUTA_TECAJ = GetValue(ds.Tables(0).Rows(0), "SDZ_VALUTA_TECAJ")

                Me.MJESTO_TROSKA_ID = GetValue(ds.Tables(0).Rows(0), "SDZ_MT_ID")
                Me.MJESTO_TROSKA_NAZIV = GetValue(ds.Tables(0).Rows(0), "MT_NAZIV")

                Me.IS_OTKUPNI_BLOK = GetValue(ds.Tables(0).Rows(0), "SDZ_IS_OB")
                Me.SDZ_IS_EXPORTED = GetValue(ds.Tables(0).Rows(0), "SDZ_IS_EXPORTED")
                Me.STROJ = GetValue(ds.Tables(0).Rows(0), "STROJ_NAZIV")

                Me.STROJ_ID = GetValue(ds.Tables(0).Rows(0), "SDZ_STROJ_ID")

                Me.IS_OTPREMNICA = GetValue(ds.Tables(0).Rows(0), "SDZ_IS_OTPREMNICA")
                Me.SDZ_DOCUMENT_NAME_EXTERNAL = GetStringValue(ds.Tables(0).Rows(0), "SDZ_DOCUMENT_NAME_EXTERNAL")

                Me.DELIVERY_LOCATION = GetStringValue(ds.Tables(0).Rows(0), "SDZ_DELIVERY_LOCATION")

                ' The tables are taken by position, not by name, so their order in the data-layer
                ' result is part of the contract.
                Me.dtZaglavlje = ds.Tables(0)
                Me.dtStavke = ds.Tables(1)
                Me.dtZavisniTroskovi = ds.Tables(2)
                Me.dtUlazniRacunStavke = ds.Tables(3)

            End If
        Catch ex As Exception
            ' Only the message and the InnerException of the caught exception are passed on, so
            ' callers receive a plain Exception raised here. The Refresh, Insert, Update and
            ' Delete methods of all three classes rethrow the same way.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the header immediately. An unknown id leaves the object at its defaults apart from
    ''' DOC_ZAGLAVLJE_ID.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)

        Me.DOC_ZAGLAVLJE_ID = iID
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Used to build a header in memory before Insert assigns its id.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Written by AutoTransfer on the worker thread and read by AutoTransferProlazno only after
    ''' Join, so the two threads never use it at the same time.
    ''' </summary>
    Private m_AutoTransferError As String = ""

    ''' <summary>
    ''' Runs AutoTransfer on a new thread and waits for it, so Insert, Update and Delete go on only
    ''' after the transfer. A failed transfer's message is shown here, on the caller's thread.
    ''' </summary>
    Public Sub AutoTransferProlazno()
        Try
            ' Cleared before each run so a message from an earlier transfer is not shown again.
            m_AutoTransferError = ""
            Dim myThread As New System.Threading.Thread(AddressOf AutoTransfer)
            myThread.Start()
            ' Blocks the calling thread until AutoTransfer has finished, including its Refresh, so
            ' the fields are current when this method returns.
            myThread.Join()
            ' An empty message means either that a guard skipped the transfer or that the transfer
            ' succeeded; only an exception sets the text.
            If m_AutoTransferError <> "" Then MessageBox.Show(m_AutoTransferError, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moves all stock from SKLADISTE_ID to the default goods warehouse, then reloads this header.
    ''' It runs on its own thread, which the caller waits for. An exception here ends the transfer;
    ''' its message is kept for AutoTransferProlazno to show, as no form may open on this thread.
    ''' </summary>
    Public Sub AutoTransfer()
        Dim oDB As DAL_DB_SKLADISTA = New DAL_DB_SKLADISTA(G_ConString)
        Try



            ' The guards run in this order and each one ends the method quietly. Only documents
            ' whose DOCUMENT_ID is 3 and which have a source warehouse set go any further.
            If Me.DOCUMENT_ID <> 3 Then Exit Sub
            If Me.SKLADISTE_ID = 0 Then Exit Sub
            ' Loaded here, not through the loading dialog that IsSkladisteAutotransfer_BySklad_ID opens: a form on this worker thread breaks Mono's WinForms.
            If G_SKLADISTA Is Nothing Then G_SKLADISTA = oDB.MAT_SKLADISTE_GetAll()
            ' Needs G_SKLADISTA, loaded on the line above. The source warehouse itself must be
            ' marked for auto transfer.
            If IsSkladisteAutotransfer_BySklad_ID(Me.SKLADISTE_ID) = False Then Exit Sub
            ' Loaded once and then reused from the global by later calls.
            If G_RM_POSTAVKE Is Nothing Then Load_Postavke_RM()
            If G_RM_POSTAVKE.DEFAULT_SKL_ID_ROBNO = 0 Then Exit Sub
            ' Stops a transfer into the same warehouse. For example, with SKLADISTE_ID = 5 and
            ' DEFAULT_SKL_ID_ROBNO = 5 nothing moves, while with 5 and 2 stock moves from 5 to 2.
            If G_RM_POSTAVKE.DEFAULT_SKL_ID_ROBNO = Me.SKLADISTE_ID Then Exit Sub


            oDB.RM_AUTO_TRANSFER(Me.SKLADISTE_ID, G_RM_POSTAVKE.DEFAULT_SKL_ID_ROBNO)
            ' Runs on the worker thread, so the header fields are replaced before the caller's
            ' Join returns.
            Me.Refresh()

        Catch ex As Exception
            ' Only the message is kept. The exception does not leave the thread, and a failure in
            ' the closing Refresh is reported the same way.
            m_AutoTransferError = ex.Message
        End Try
    End Sub

    Public Sub GetCONTRACTTasks()
        Dim oDB As DAL_DB_SKL_DOC = New DAL_DB_SKL_DOC(G_ConString)
        Try

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


    Public Sub Insert()
        Dim oDB As DAL_DB_SKL_DOC = New DAL_DB_SKL_DOC(G_ConString)
        Try

            ' The data layer returns the new header id, which Refresh needs to reload the row.
            Me.DOC_ZAGLAVLJE_ID = oDB.RM_SKL_DOK_ZAGLAVLJE_Insert(Me)
            ' Must come before AutoTransferProlazno so the guards in AutoTransfer test the stored
            ' DOCUMENT_ID and SKLADISTE_ID.
            Me.Refresh()
            AutoTransferProlazno()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim oDB As DAL_DB_SKL_DOC = New DAL_DB_SKL_DOC(G_ConString)
        Try

            oDB.RM_SKL_DOK_ZAGLAVLJE_Update(Me)
            Me.Refresh()
            ' Runs after every update, so saving a qualifying document again starts another
            ' transfer of whatever stock is in the source warehouse at that moment.
            AutoTransferProlazno()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim oDB As DAL_DB_SKL_DOC = New DAL_DB_SKL_DOC(G_ConString)
        Try

            ' The data layer returns -1 when it refuses the delete. In that case the user sees the
            ' GetErrorMessage text, no exception is raised and no transfer runs.
            If oDB.RM_SKL_DOK_ZAGLAVLJE_Delete(Me.DOC_ZAGLAVLJE_ID) = -1 Then
                MessageBox.Show(GetErrorMessage("Dozvoljeno je brisanje samo zadnjeg dokumenta!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' No Refresh comes first here, so the guards in AutoTransfer use the field values
                ' the object held before the delete.
                AutoTransferProlazno()
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class

''' <summary>
''' Marked Serializable so instances can be serialized.
''' </summary>
<Serializable()>
Public Class RM_Skladiste
    Private m_ID As Integer
    Private m_NAZIV As String

    Public IS_MALOPRODAJA As Boolean
    Public IS_MATERIJALNO As Boolean
    Public IS_ROBNO As Boolean
    Public IS_DEFAULT As Boolean

    Public PP_ID As Integer
    Public PP_OZNAKA As String

    Public IS_PROLAZNO As Boolean
    Public AUTO_TRANSFER As Boolean

    Public SIFRA As String

    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal value As Integer)
            m_ID = value
        End Set
    End Property
    Public Property NAZIV() As String
        Get
            Return m_NAZIV
        End Get
        Set(ByVal value As String)
            m_NAZIV = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the fields from the row for ID. With no row it exits and leaves the current values
    ''' unchanged.
    ''' </summary>
    Public Sub Refresh()

        Dim oDB As DAL_DB_SKLADISTA = New DAL_DB_SKLADISTA(G_ConString)
        Try
            Dim ds As DataTable = oDB.MAT_SKLADISTE_GetByID(ID)

            If ds.Rows.Count > 0 Then
                Me.ID = GetValue(ds.Rows(0), "SKL_ID")
                Me.NAZIV = GetValue(ds.Rows(0), "SKL_NAME")

                Me.IS_MATERIJALNO = GetValue(ds.Rows(0), "SKL_IS_MATERIJALNO")
                Me.IS_ROBNO = GetValue(ds.Rows(0), "SKL_IS_ROBNO")
                Me.IS_DEFAULT = GetValue(ds.Rows(0), "SKL_IS_DEFAULT")
                Me.IS_MALOPRODAJA = GetValue(ds.Rows(0), "SKL_IS_MALOPRODAJA")

                Me.PP_ID = GetValue(ds.Rows(0), "SKL_PP_ID")
                Me.PP_OZNAKA = GetValue(ds.Rows(0), "PP_OZNAKA")

                Me.IS_PROLAZNO = GetValue(ds.Rows(0), "SKL_IS_PROLAZNO")
                Me.AUTO_TRANSFER = GetValue(ds.Rows(0), "SKL_AUTO_TRANSFER")

                Me.SIFRA = GetStringValue(ds.Rows(0), "SKL_SIFRA")

            Else : Exit Sub


            End If
        Catch ex As Exception
            ' The message box appears before the rethrow, so the user sees the error even when the
            ' caller handles it.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' An id of 0 skips loading and gives an empty record. Any exception from Refresh is swallowed
    ''' here after its message box, so the object may be only partly filled.
    ''' </summary>
    Public Sub New(ByVal iID As Integer)
        Try
            If iID = 0 Then Exit Sub
            Me.ID = iID
            Me.Refresh()
        Catch ex As Exception

        End Try

    End Sub

    Public Sub New()

    End Sub

    Public Sub Insert()
        Dim oDB As DAL_DB_SKLADISTA = New DAL_DB_SKLADISTA(G_ConString)
        Try

            ' Only ID is updated from the result. No Refresh follows, so the other fields keep the
            ' values the caller set.
            Me.ID = oDB.MAT_SKLADISTE_Insert(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim oDB As DAL_DB_SKLADISTA = New DAL_DB_SKLADISTA(G_ConString)
        Try

            oDB.MAT_SKLADISTE_Update(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim oDB As DAL_DB_SKLADISTA = New DAL_DB_SKLADISTA(G_ConString)
        Try

            oDB.MAT_SKLADISTE_Delete(Me.ID)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class

''' <summary>
''' Holds one dependent-cost line tied to a document header through DOC_ZAGLAVLJE_ID.
''' </summary>
Public Class RM_DocumentZavisniTrosak
    Public oDB As DAL_DB_SKL_DOC
    Public dtStavke As DataTable
    Public ID As Integer
    Public DOC_ZAGLAVLJE_ID As Integer
    Public DOC_ZAGLAVLJE_LABEL As String

    Public STAVKA_OPIS As String
    Public PRICE As Double

    Public SDZ_PART_OF_BILL As Boolean

    ''' <summary>
    ''' Only the DataRow constructor sets this flag; Refresh never assigns it.
    ''' </summary>
    Public DELETED As Boolean

    Public Sub New(ByVal iID As Integer)
        Me.ID = iID
        Me.Refresh()
    End Sub

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Reads the columns ID, OPIS, PRICE, DELETED and PART_OF_BILL, which are not the SDZ_-prefixed
    ''' names Refresh reads. The header id comes from the argument, not from the row.
    ''' </summary>
    Public Sub New(ByVal oRow As DataRow, ByVal iZaglavlje_ID As Integer)
        Try

            ' A Nothing row gives an object with every field at its default, DOC_ZAGLAVLJE_ID
            ' included.
            If Not oRow Is Nothing Then

                Me.DOC_ZAGLAVLJE_ID = iZaglavlje_ID
                Me.ID = GetValue(oRow, "ID")
                Me.STAVKA_OPIS = GetValue(oRow, "OPIS")
                Me.PRICE = GetValue(oRow, "PRICE")
                Me.DELETED = GetValue(oRow, "DELETED")
                Me.SDZ_PART_OF_BILL = GetValue(oRow, "PART_OF_BILL")

            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Refresh()

        Dim oDB As DAL_DB_SKL_DOC = New DAL_DB_SKL_DOC(G_ConString)
        Try
            ' The fetched table stays in dtStavke after the call, and its first row supplies the
            ' fields.
            dtStavke = oDB.RM_DOK_STAVKA_GetByID(ID)

            If dtStavke.Rows.Count > 0 Then
                Me.ID = GetValue(dtStavke.Rows(0), "SDZ_ID")
                Me.STAVKA_OPIS = GetValue(dtStavke.Rows(0), "SDZ_OPIS")
                Me.PRICE = GetValue(dtStavke.Rows(0), "SDZ_PRICE")
                ' Refresh replaces the header link with the stored value, overwriting whatever the
                ' constructor set.
                Me.DOC_ZAGLAVLJE_ID = GetValue(dtStavke.Rows(0), "SDZ_SDZ_ID")

                Me.SDZ_PART_OF_BILL = GetValue(dtStavke.Rows(0), "SDZ_PART_OF_BILL")

            Else : Exit Sub


            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Insert()
        Dim oDB As DAL_DB_SKL_DOC = New DAL_DB_SKL_DOC(G_ConString)
        Try

            ' The data layer returns the new line id; the other fields stay as the caller set
            ' them.
            Me.ID = oDB.RM_DOK_ZAVISNI_TROSAK_Insert(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Update()
        Dim oDB As DAL_DB_SKL_DOC = New DAL_DB_SKL_DOC(G_ConString)
        Try

            oDB.RM_DOK_ZAVISNI_TROSAK_Update(Me)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        Dim oDB As DAL_DB_SKL_DOC = New DAL_DB_SKL_DOC(G_ConString)
        Try

            oDB.RM_DOK_ZAVISNI_TROSAK_Delete(Me.ID)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


End Class
