' Wraps database records for work-order statuses and work orders and exposes figures computed from
' a loaded order. WO_Status loads a single status row in its ID constructor and saves itself
' through Insert, Update and Delete. WO_WorkOrder needs its ID set before Refresh, which fills the
' header fields from table 0 of DAL_DB_WORK_ORDER and the article rows from table 1. Insert,
' Update and UpdateLabel each call Refresh afterwards to reload the record. The totals and type
' checks then read that article table, or query stock documents by the order's ID.
Imports DRATATO

Public Class WO_Status
    Private m_ID As Integer
    Private m_NAZIV As String
    Private m_IS_FINAL As Boolean

    Public Property IS_FINAL() As Boolean
        Get
            Return m_IS_FINAL
        End Get
        Set(ByVal value As Boolean)
            m_IS_FINAL = value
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

    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal value As Integer)
            m_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the status by iID and copies its first row into ID, NAZIV and IS_FINAL. If no row
    ''' comes back, the error is shown in a message box and then thrown again, so the caller gets
    ''' both a dialog and an exception.
    ''' </summary>
    Sub New(ByVal iID As Integer)
        Dim MyDAL As New DAL_DB_WORK_ORDER(mod_Global.G_ConString)
        Dim dt As DataTable
        Try
            dt = MyDAL.WORKORDERSTATUS_GetByID(iID)
            If dt.Rows.Count > 0 Then
                ID = mod_Global.GetValue(dt.Rows(0), "WOS_ID")
                NAZIV = mod_Global.GetValue(dt.Rows(0), "WOS_NAZIV")
                IS_FINAL = mod_Global.GetValue(dt.Rows(0), "WOS_IS_FINAL")
            Else
                ' The empty inner exception matters because the rethrow below keeps only
                ' ex.InnerException, so this blank object becomes the inner exception the caller
                ' sees.
                Throw New Exception("Ne postoji!", New Exception)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Like the other catch blocks here, this throws a new plain Exception with the
            ' original message and the original's inner exception. Callers cannot catch by the
            ' original exception type, and the original stack trace is not carried over.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub New()
    End Sub
    Sub Insert()
        Dim MyDAL As New DAL_DB_WORK_ORDER(mod_Global.G_ConString)
        Try
            ' Only ID is updated from the DAL's return value; NAZIV and IS_FINAL keep the values
            ' the caller assigned, because nothing is reloaded.
            ID = MyDAL.WORKORDERSTATUS_Insert(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
    Sub Update()
        Dim MyDAL As New DAL_DB_WORK_ORDER(mod_Global.G_ConString)
        Try
            MyDAL.WORKORDERSTATUS_Update(Me)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Sub Delete()
        Dim MyDAL As New DAL_DB_WORK_ORDER(mod_Global.G_ConString)
        Try
            ' Deletes by ID alone and leaves every property of this object as it was.
            MyDAL.WORKORDERSTATUS_Delete(ID)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class

Public Class WO_WorkOrder
    Private m_ID As Integer
    Private m_NAME As String
    Private m_DESCRIPTION As String
    Private m_COMPANY_ID As Integer
    Private m_COMPANY_NAME As String
    Private m_CONTACT_ID As Guid
    Private m_CONTACT_NAME As String
    Private m_DATE_CREATED As Date
    Private m_DATE_DOCUMENT As Date
    Private m_DATE_PLANED_FINISH As Date
    Private m_IsActive As Boolean
    ''' <summary>
    ''' Refresh never assigns PRICE, PDV, PRICE_TOTAL, AVANS or IsActive, so these hold only what a
    ''' caller sets before Insert or Update.
    ''' </summary>
    Private m_PRICE As Double
    Private m_PDV As Double
    Private m_PRICE_TOTAL As Double
    Private m_AVANS As Double
    ''' <summary>
    ''' Set only by Refresh, from the second result table. On an object made with the parameterless
    ''' constructor and never refreshed it stays Nothing, and GET_WO_VV and the two IS_ checks then
    ''' fail inside their own catch blocks.
    ''' </summary>
    Private m_dtArticals As DataTable
    Private m_dtImput As DataTable

    ''' <summary>
    ''' Refresh does not assign the AVANS, WO_ID, BILL or dtImput members either; WO_ID is a
    ''' separate property from ID.
    ''' </summary>
    Private m_AVANS_ID As Integer
    Private m_AVANS_BROJ As String
    Private m_WO_ID As Integer
    Private m_WO_LABELA As String
    Private m_BILL_ID As Integer
    Private m_BILL_BROJ As String
    Private m_USR_ID_CREATED As Integer
    Private m_USER_CREATED As String
    Private m_USR_ID_RESPONSABLE As Integer
    Private m_USER_RESPONSABLE As String
    Private m_STATUS_ID As Integer
    Private m_STATUS As String
    Private m_PERIODICNI As Boolean

    ''' <summary>
    ''' Plain public fields rather than properties, filled only by Refresh from joined columns of
    ''' the order row.
    ''' </summary>
    Public IZDATNICA_ID As Integer
    Public IZDATNICA_LABEL As String
    Public PRIMKA_ID As Integer
    Public PRIMKA_LABEL As String
    Public SO_ID As Integer
    Public SO_LABEL As String

    Public Property IS_PERIODICNI() As Boolean
        Get
            Return m_PERIODICNI
        End Get
        Set(ByVal value As Boolean)
            m_PERIODICNI = value
        End Set
    End Property

    Public Property STATUS() As String
        Get
            Return m_STATUS
        End Get
        Set(ByVal value As String)
            m_STATUS = value
        End Set
    End Property

    Public Property STATUS_ID() As Integer
        Get
            Return m_STATUS_ID
        End Get
        Set(ByVal value As Integer)
            m_STATUS_ID = value
        End Set
    End Property

    Public Property USER_RESPONSABLE() As String
        Get
            Return m_USER_RESPONSABLE
        End Get
        Set(ByVal value As String)
            m_USER_RESPONSABLE = value
        End Set
    End Property

    Public Property USR_ID_RESPONSABLE() As Integer
        Get
            Return m_USR_ID_RESPONSABLE
        End Get
        Set(ByVal value As Integer)
            m_USR_ID_RESPONSABLE = value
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


    Public Property WO_LABELA() As String
        Get
            Return m_WO_LABELA
        End Get
        Set(ByVal value As String)
            m_WO_LABELA = value
        End Set
    End Property

    Public Property WO_ID() As Integer
        Get
            Return m_WO_ID
        End Get
        Set(ByVal value As Integer)
            m_WO_ID = value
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


    Property BILL_BROJ() As String
        Get
            Return m_BILL_BROJ
        End Get
        Set(ByVal value As String)
            m_BILL_BROJ = value
        End Set
    End Property


    Property BILL_ID() As Integer
        Get
            Return m_BILL_ID
        End Get
        Set(ByVal value As Integer)
            m_BILL_ID = value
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

    Public Property DT_ARTIKLI() As DataTable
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

    Public Property DATE_PLANED_FINISH() As Date
        Get
            Return m_DATE_PLANED_FINISH
        End Get
        Set(ByVal value As Date)
            m_DATE_PLANED_FINISH = value
        End Set
    End Property

    ''' <summary>
    ''' ID must already hold the order's key. Refresh reloads every mapped column from row 0 of
    ''' table 0 and replaces the article table with table 1. Any change a caller made to these
    ''' properties before the call is overwritten.
    ''' </summary>
    Public Sub Refresh()
        Dim MyDAL As New DAL_DB_WORK_ORDER(mod_Global.G_ConString)
        Dim DS As DataSet
        Try
            DS = MyDAL.WORKORDER_GetByID(ID)
            If DS.Tables(0).Rows.Count > 0 Then
                ' ID is reassigned from the WO_ID column, so it stays equal to the key used for
                ' the lookup.
                ID = mod_Global.GetValue(DS.Tables(0).Rows(0), "WO_ID")
                WO_LABELA = mod_Global.GetValue(DS.Tables(0).Rows(0), "WO_LABEL")
                NAME = mod_Global.GetStringValue(DS.Tables(0).Rows(0), "WO_NAME")
                DESCRIPTION = mod_Global.GetStringValue(DS.Tables(0).Rows(0), "WO_DESCRIPTION")
                COMPANY_ID = mod_Global.GetValue(DS.Tables(0).Rows(0), "WO_COMPANY_ID")
                CONTACT_ID = mod_Global.GetValue(DS.Tables(0).Rows(0), "WO_CONTACT_ID")
                DATE_CREATED = mod_Global.GetValue(DS.Tables(0).Rows(0), "WO_DATE_CREATED")
                DATE_DOCUMENT = mod_Global.GetValue(DS.Tables(0).Rows(0), "WO_DATE_DOCUMENT")
                DATE_PLANED_FINISH = mod_Global.GetValue(DS.Tables(0).Rows(0), "WO_DATE_PLANED_FINISH")
                COMPANY_NAME = mod_Global.GetValue(DS.Tables(0).Rows(0), "COMPANY_NAME")
                CONTACT_NAME = mod_Global.GetValue(DS.Tables(0).Rows(0), "CONTACT_NAME")
                USR_ID_CREATED = mod_Global.GetValue(DS.Tables(0).Rows(0), "WO_USR_ID_CREATED")
                USER_CREATED = mod_Global.GetValue(DS.Tables(0).Rows(0), "USER_CREATED")
                USR_ID_RESPONSABLE = mod_Global.GetValue(DS.Tables(0).Rows(0), "WO_USR_ID_RESPONSABLE")
                USER_RESPONSABLE = mod_Global.GetValue(DS.Tables(0).Rows(0), "USER_RESPONSABLE")
                STATUS = mod_Global.GetValue(DS.Tables(0).Rows(0), "WOS_NAZIV")
                STATUS_ID = mod_Global.GetValue(DS.Tables(0).Rows(0), "WO_WOS_ID")
                IZDATNICA_ID = mod_Global.GetValue(DS.Tables(0).Rows(0), "IZDATNICA_ID")
                IZDATNICA_LABEL = mod_Global.GetValue(DS.Tables(0).Rows(0), "IZDATNICA_LABEL")
                PRIMKA_ID = mod_Global.GetValue(DS.Tables(0).Rows(0), "PRIMKA_ID")
                PRIMKA_LABEL = mod_Global.GetValue(DS.Tables(0).Rows(0), "PRIMKA_LABEL")
                IS_PERIODICNI = mod_Global.GetValue(DS.Tables(0).Rows(0), "WO_IS_PERIODICAL")
                SO_ID = mod_Global.GetValue(DS.Tables(0).Rows(0), "WO_SO_ID")
                SO_LABEL = mod_Global.GetValue(DS.Tables(0).Rows(0), "SO_LABEL")

                ' The DataTable from the DataSet is stored by reference, not copied into a new
                ' table.
                m_dtArticals = DS.Tables(1)
            Else
                ' Raised when the key no longer matches a row. It goes through the same rethrow,
                ' so callers of Insert, Update and UpdateLabel see it too.
                Throw New Exception("Izbrisan iz baze!!")
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Sets ID first because Refresh looks the order up by ID. If the order is missing, the
    ''' constructor throws.
    ''' </summary>
    Sub New(ByVal iID As Integer)
        ID = iID
        Refresh()
    End Sub
    ''' <summary>
    ''' Leaves ID at 0 and the article table at Nothing until the caller fills the fields and calls
    ''' Insert or sets ID and calls Refresh.
    ''' </summary>
    Sub New()

    End Sub
    Sub GetCONTRACTTasks()
        Dim MyDAL As New DAL_DB_WORK_ORDER(mod_Global.G_ConString)
        Try

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    Sub Insert()
        Dim MyDAL As New DAL_DB_WORK_ORDER(mod_Global.G_ConString)
        Try
            ' The new key must be in ID before Refresh runs; otherwise Refresh would look up ID 0.
            ' Reloading afterwards fills values such as WO_LABELA and the joined names.
            ID = MyDAL.WORKORDER_Insert(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub
    Sub Update()
        Dim MyDAL As New DAL_DB_WORK_ORDER(mod_Global.G_ConString)
        Try
            ' Refresh after saving replaces the caller's values with what the database now holds,
            ' including any columns the DAL computes.
            MyDAL.WORKORDER_Update(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Sub UpdateLabel()
        Dim myDAL As New DAL_DB_WORK_ORDER(mod_Global.G_ConString)
        Try
            myDAL.WORKORDER_UpdateLabel(Me)
            Refresh()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Sub Delete()
        Dim MyDAL As New DAL_DB_WORK_ORDER(mod_Global.G_ConString)
        Dim iRez As Integer
        Try
            ' Negative return codes are handled here instead of thrown. The result -1 shows one
            ' message and -2 shows another; any other value returns silently. In every case this
            ' object keeps its ID and fields.
            iRez = MyDAL.WORKORDER_Delete(ID)
            If iRez = -1 Then
                MessageBox.Show(Mod_Main.GetErrorMessage("Dozvoljeno je brisanje samo zadnjeg naloga!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf iRez = -2 Then
                MessageBox.Show(Mod_Main.GetErrorMessage("Nije dozvoljeno brisanje naloga jer povezan s računima!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Opens frm_BASE_DB_Get as a modal dialog, filtered by this order's ID. Returns the dialog's
    ''' result table when isOK is set. Otherwise it shows the dialog's error text and returns
    ''' Nothing. Exceptions are shown to the user and also end in Nothing.
    ''' </summary>
    Public Function GET_MATERIJAL_BY_NORMATIV() As DataTable
        Try
            Using myFRM As New frm_BASE_DB_Get
                Dim FLT As New BASE_FILTER
                FLT.WO_ID = ID
                ' The action number is passed to the form as it stands; what it selects is decided
                ' inside frm_BASE_DB_Get.
                myFRM.SetAction(688, FLT)
                myFRM.ShowDialog()
                If myFRM.isOK Then
                    ' Returning inside the Using block still disposes the form.
                    Dim table As DataTable = myFRM.ResObj
                    Return table
                Else
                    MessageBox.Show(myFRM.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                End If
            End Using
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Adds the NV column of this order's stock documents, counting only rows whose SDZ_DOCUMENT_ID
    ''' is 2. Example: NV values -100 and -50 on rows with ID 2, plus a row with ID 3, give -150,
    ''' which is returned as 150.
    ''' </summary>
    Public Function GET_WO_IZDATNICE_IZNOS_NABAVA() As Double
        Dim RET_Value As Double = 0
        Try
            Dim dal As New DAL_DB_SKL_DOC(mod_Global.G_ConString)
            Dim FLT As New DRATATO.BASE_FILTER
            FLT.WO_ID = ID
            Dim dt As DataTable = dal.RM_SKL_DOK_GetBy_FILTER(FLT)
            For i = 0 To dt.Rows.Count - 1
                If mod_Global.GetValue(dt.Rows(i), "SDZ_DOCUMENT_ID") = 2 Then
                    RET_Value += mod_Global.GetValue(dt.Rows(i), "NV")
                End If
            Next
        Catch ex As Exception
            ' After an error the message is shown and the sum reached so far is still returned,
            ' made positive by Math.Abs.
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return Math.Abs(RET_Value)
    End Function

    ''' <summary>
    ''' Adds PRICE_VP times WOA_COUNT over every article row. Example: 10 x 3 plus 5 x 2 gives 40.
    ''' The absolute value is taken only on the total, so rows 10 x 3 and -5 x 8 give 30 - 40 = -10,
    ''' returned as 10.
    ''' </summary>
    Public Function GET_WO_VV() As Double
        Dim RET_Value As Double = 0
        Try
            For i = 0 To m_dtArticals.Rows.Count - 1
                RET_Value += mod_Global.GetValue(m_dtArticals.Rows(i), "PRICE_VP") * mod_Global.GetValue(m_dtArticals.Rows(i), "WOA_COUNT")
            Next
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return Math.Abs(RET_Value)
    End Function

    ''' <summary>
    ''' True only if every article row has a nonzero WOA_NORM_ID, so negative values also count. An
    ''' empty table returns True. On an error the message is shown and the value reached so far is
    ''' returned.
    ''' </summary>
    Public Function IS_WO_NORMATIV_TYPE() As Boolean
        Dim RET_Value As Boolean = True
        Try
            ' This local ID hides the class's ID property inside the method; it holds only the
            ' row's norm value.
            Dim ID As Integer
            For i = 0 To m_dtArticals.Rows.Count - 1
                ID = mod_Global.GetValue(m_dtArticals.Rows(i), "WOA_NORM_ID")
                If ID = 0 Then
                    RET_Value = False
                    Exit For
                End If
            Next
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return RET_Value
    End Function

    ''' <summary>
    ''' True only if no article row has a WOA_NORM_ID above 0, so an empty table also returns True.
    ''' An order with no articles passes both this check and IS_WO_NORMATIV_TYPE, while an order
    ''' mixing zero and positive norm IDs fails both.
    ''' </summary>
    Public Function IS_WO_IZDATNICE_TYPE() As Boolean
        Dim RET_Value As Boolean = True
        Try
            Dim ID As Integer
            For i = 0 To m_dtArticals.Rows.Count - 1
                ID = mod_Global.GetValue(m_dtArticals.Rows(i), "WOA_NORM_ID")
                If ID > 0 Then
                    RET_Value = False
                    Exit For
                End If
            Next
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return RET_Value
    End Function

End Class
