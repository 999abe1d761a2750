' Wraps three membership tables as classes whose public fields mirror one row each, read and
' written through DAL_DB_CLANARINE. Every method builds a fresh DAL_DB_CLANARINE from
' mod_Global.G_ConString, so no connection state carries over between calls. Refresh fetches the
' row for the current ID and copies its columns into the fields. The ID constructor sets ID and
' then calls Refresh, the DataRow constructor copies a row the caller already has, and Insert,
' Update and Delete pass the object or its ID to the matching DAL call.
Imports DRATATO

Public Class MEM_MembershipMeasurementType
    ''' <summary>
    ''' Reassigned at the start of each database method; nothing reads it from one call to the next.
    ''' </summary>
    Private m_oDB As DAL_DB_CLANARINE

    Public ID As Integer
    Public NAME As String
    Public IS_ACTIVE As Boolean
    Public COLOR As Integer

    Public Sub Refresh()
        m_oDB = New DAL_DB_CLANARINE(mod_Global.G_ConString)
        Try
            Dim _oTable As DataTable
            _oTable = m_oDB.MEM_MEMBERSHIP_MEASUREMENT_TYPES_GetByID(ID)
            ' With no matching row the fields stay as they were, so an unknown ID leaves only ID
            ' set.
            If (_oTable.Rows.Count > 0) Then
                LoadRowData(_oTable.Rows(0))
            End If
        Catch _oEx As Exception
            ' The new exception keeps the message and the original's InnerException, but not the
            ' original exception or its stack trace.
            Throw New Exception(_oEx.Message, _oEx.InnerException)
        End Try
    End Sub

    Public Sub LoadRowData(ByVal oRow As DataRow)
        ' A failure on any column ends loading with no error to the caller: fields assigned before
        ' it hold the new values and later fields keep their previous ones.
        Try
            ID = mod_Global.GetValue(oRow, "MMT_ID")
            NAME = mod_Global.GetValue(oRow, "MMT_NAME")
            IS_ACTIVE = mod_Global.GetValue(oRow, "MMT_IS_ACTIVE")
            COLOR = mod_Global.GetValue(oRow, "MMT_COLOR")
        Catch ex As Exception
        End Try
    End Sub

    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub

    Public Sub New(ByVal oRow As DataRow)
        LoadRowData(oRow)
    End Sub

    Public Sub New()
    End Sub

    Public Sub Insert()
        m_oDB = New DAL_DB_CLANARINE(mod_Global.G_ConString)
        Try
            ' Only ID is replaced, by the value the DAL returns; the other fields are not reloaded
            ' from the stored row.
            ID = m_oDB.MEM_MEMBERSHIP_MEASUREMENT_TYPES_Insert(Me)
        Catch _oEx As Exception
            Throw New Exception(_oEx.Message, _oEx.InnerException)
        End Try
    End Sub

    Public Sub Update()
        m_oDB = New DAL_DB_CLANARINE(mod_Global.G_ConString)
        Try
            m_oDB.MEM_MEMBERSHIP_MEASUREMENT_TYPES_Update(Me)
        Catch _oEx As Exception
            Throw New Exception(_oEx.Message, _oEx.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        m_oDB = New DAL_DB_CLANARINE(mod_Global.G_ConString)
        Try
            ' A return of -1 is handled as a refused deletion of a system entry. It only shows a
            ' message box and raises no exception, so the caller cannot tell the row still exists.
            If m_oDB.MEM_MEMBERSHIP_MEASUREMENT_TYPES_Delete(ID) = -1 Then
                MessageBox.Show("Nije dozvoljno brisanje sistemskih unosa!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch _oEx As Exception
            Throw New Exception(_oEx.Message, _oEx.InnerException)
        End Try
    End Sub
End Class

''' <summary>
''' Tipovi zaduzenja, prihranja ili dodatnih popusta..
''' </summary>
Public Class MEM_ZaduzenjeTip
    Private m_oDB As DAL_DB_CLANARINE

    Public ID As Integer
    Public NAZIV As String
    Public SIFRA As String
    Public IZNOS As Double
    Public IS_ACTIVE As Boolean
    ''' <summary>
    ''' Filled from the row but not checked here before Delete; a refusal is seen only through the
    ''' DAL's -1 return.
    ''' </summary>
    Public ZT_IS_SYSTEM As Boolean

    Public Sub Refresh()
        m_oDB = New DAL_DB_CLANARINE(mod_Global.G_ConString)
        Try
            Dim _oTable As DataTable
            _oTable = m_oDB.MEM_ZADUZENJATIP_GetByID(ID)
            If (_oTable.Rows.Count > 0) Then
                LoadRowData(_oTable.Rows(0))
            End If
        Catch _oEx As Exception
            Throw New Exception(_oEx.Message, _oEx.InnerException)
        End Try
    End Sub

    Public Sub LoadRowData(ByVal oRow As DataRow)
        Try
            ID = mod_Global.GetValue(oRow, "ZT_ID")
            NAZIV = mod_Global.GetValue(oRow, "ZT_NAZIV")
            IZNOS = mod_Global.GetValue(oRow, "ZT_IZNOS")
            SIFRA = mod_Global.GetValue(oRow, "ZT_SIFRA")
            IS_ACTIVE = mod_Global.GetValue(oRow, "ZT_IS_ACTIVE")
            ZT_IS_SYSTEM = mod_Global.GetValue(oRow, "ZT_IS_SYSTEM")
        Catch ex As Exception
        End Try
    End Sub

    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub

    Public Sub New(ByVal oRow As DataRow)
        LoadRowData(oRow)
    End Sub

    Public Sub New()
    End Sub

    Public Sub Insert()
        m_oDB = New DAL_DB_CLANARINE(mod_Global.G_ConString)
        Try
            ID = m_oDB.MEM_ZADUZENJATIP_Insert(Me)
        Catch _oEx As Exception
            Throw New Exception(_oEx.Message, _oEx.InnerException)
        End Try
    End Sub

    Public Sub Update()
        m_oDB = New DAL_DB_CLANARINE(mod_Global.G_ConString)
        Try
            m_oDB.MEM_ZADUZENJATIP_Update(Me)
        Catch _oEx As Exception
            Throw New Exception(_oEx.Message, _oEx.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        m_oDB = New DAL_DB_CLANARINE(mod_Global.G_ConString)
        Try
            ' Same -1 convention as the measurement type class, with the same message and no
            ' exception to the caller.
            If m_oDB.MEM_ZADUZENJATIP_Delete(ID) = -1 Then
                MessageBox.Show("Nije dozvoljno brisanje sistemskih unosa!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch _oEx As Exception
            Throw New Exception(_oEx.Message, _oEx.InnerException)
        End Try
    End Sub
End Class

Public Class MEM_Measurement

    Private m_oDB As DAL_DB_CLANARINE
    Public ID As Integer
    Public MEM_ID As Integer
    ''' <summary>
    ''' MEM_IDENTIFICATION, CONTACT, CONTACT_ID, MEASUERMENT_TYPE and CONTCT_BIRTHDATE are read from
    ''' columns without the MM_ prefix, so they are filled only when the source row includes those
    ''' columns.
    ''' </summary>
    Public MEM_IDENTIFICATION As String
    Public GODINE_STAROSTI As Integer
    Public CONTACT As String
    Public CONTACT_ID As Guid
    Public CONTCT_BIRTHDATE As Date
    Public MEASUERMENT_TYPE As String
    Public MMT_ID As Integer
    Public MM_DATE As Date
    Public MM_DATE_CREATED As Date
    Public USER_ID_CREATED As Integer
    Public USER_CREATED As String
    Public OPIS As String
    Public IZNOS As Double

    Public Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub

    Public Sub Refresh()
        Dim oDB As DAL_DB_CLANARINE = New DAL_DB_CLANARINE(mod_Global.G_ConString)
        Try
            Dim oTable As DataTable = oDB.MEM_MEMBERSHIP_MEASUREMENTS_GetByID(ID)
            If oTable.Rows.Count > 0 Then
                SetRow(oTable.Rows(0))
            End If
        Catch oEx As Exception
            Throw New Exception(oEx.Message, oEx.InnerException)
        End Try
    End Sub

    Public Sub New()

    End Sub

    ''' <summary>
    ''' oRow has no declared type, so the column reads are late-bound. Unlike LoadRowData in the
    ''' other classes, a failing column is rethrown here instead of ignored.
    ''' </summary>
    Public Sub SetRow(ByVal oRow)
        Try
            ID = mod_Global.GetValue(oRow, "MM_ID")
            USER_ID_CREATED = mod_Global.GetValue(oRow, "MM_USER_ID_CREATED")
            MEM_ID = mod_Global.GetValue(oRow, "MM_MEM_ID")
            MEM_IDENTIFICATION = mod_Global.GetValue(oRow, "MEM_IDENTIFICATION")
            MM_DATE_CREATED = mod_Global.GetValue(oRow, "MM_DATE_CREATED")
            MM_DATE = mod_Global.GetValue(oRow, "MM_DATE")
            CONTCT_BIRTHDATE = mod_Global.GetValue(oRow, "BIRTHDATE")
            MMT_ID = mod_Global.GetValue(oRow, "MM_MMT_ID")
            MEASUERMENT_TYPE = mod_Global.GetValue(oRow, "MMT_NAME")
            CONTACT = mod_Global.GetValue(oRow, "ContactName")
            CONTACT_ID = mod_Global.GetValue(oRow, "CONTACT_ID")
            OPIS = mod_Global.GetValue(oRow, "MM_OPIS")
            IZNOS = mod_Global.GetValue(oRow, "MM_IZNOS")
            ' Only calendar years are subtracted, with month and day ignored. For example, a
            ' measurement taken in March for someone born in December of the previous year gives
            ' 1, even though under four months have passed.
            GODINE_STAROSTI = MM_DATE.Year - CONTCT_BIRTHDATE.Year

        Catch oEx As Exception
            Throw New Exception(oEx.Message, oEx.InnerException)
        End Try

    End Sub

    Public Sub Insert()
        m_oDB = New DAL_DB_CLANARINE(mod_Global.G_ConString)
        Try
            ID = m_oDB.MEM_MEMBERSHIP_MEASUREMENTS_Insert(Me)
            ' Reloading by the new ID fills the fields Insert does not set itself, such as
            ' MEASUERMENT_TYPE, CONTACT and GODINE_STAROSTI.
            Refresh()
        Catch _oEx As Exception
            Throw New Exception(_oEx.Message, _oEx.InnerException)
        End Try
    End Sub

    Public Sub Update()
        m_oDB = New DAL_DB_CLANARINE(mod_Global.G_ConString)
        Try
            m_oDB.MEM_MEMBERSHIP_MEASUREMENTS_Update(Me)
            ' Reloading after the update recomputes GODINE_STAROSTI and the name fields if MM_DATE
            ' or MMT_ID changed.
            Refresh()
        Catch _oEx As Exception
            Throw New Exception(_oEx.Message, _oEx.InnerException)
        End Try
    End Sub

    Public Sub Delete()
        m_oDB = New DAL_DB_CLANARINE(mod_Global.G_ConString)
        Try
            ' The DAL return value is ignored here, unlike the -1 check in the other two classes,
            ' and the in-memory fields are left as they were.
            m_oDB.MEM_MEMBERSHIP_MEASUREMENTS_Delete(ID)
        Catch _oEx As Exception
            Throw New Exception(_oEx.Message, _oEx.InnerException)
        End Try
    End Sub

End Class
