' Typed DataSet pieces of dsRM_DOCUMENT that none of its designer parts holds (delegates, row-change event
' classes, and the row/table classes named by the other parts), in the generator's form.
Partial Public Class dsRM_DOCUMENT

    Public Delegate Sub RM_STAVKERowChangeEventHandler(ByVal sender As Object, ByVal e As RM_STAVKERowChangeEvent)

    Public Class RM_STAVKERowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As RM_STAVKERow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As RM_STAVKERow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As RM_STAVKERow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Delegate Sub RM_ZAGLAVLJERowChangeEventHandler(ByVal sender As Object, ByVal e As RM_ZAGLAVLJERowChangeEvent)

    Public Class RM_ZAGLAVLJERowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As RM_ZAGLAVLJERow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As RM_ZAGLAVLJERow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As RM_ZAGLAVLJERow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Delegate Sub RM_ZAVISNI_TROSAKRowChangeEventHandler(ByVal sender As Object, ByVal e As RM_ZAVISNI_TROSAKRowChangeEvent)

    Public Class RM_ZAVISNI_TROSAKRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As RM_ZAVISNI_TROSAKRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As RM_ZAVISNI_TROSAKRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As RM_ZAVISNI_TROSAKRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Partial Public Class RM_ZAVISNI_TROSAKRow
        Inherits Global.System.Data.DataRow
        Private tableRM_ZAVISNI_TROSAK As RM_ZAVISNI_TROSAKDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRM_ZAVISNI_TROSAK = CType(Me.Table, RM_ZAVISNI_TROSAKDataTable)
        End Sub
    End Class

    Public Delegate Sub dtIZV_REKAP_ARTRowChangeEventHandler(ByVal sender As Object, ByVal e As dtIZV_REKAP_ARTRowChangeEvent)

    Public Class dtIZV_REKAP_ARTRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As dtIZV_REKAP_ARTRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As dtIZV_REKAP_ARTRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As dtIZV_REKAP_ARTRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Partial Public Class dtIZV_REKAP_ARTRow
        Inherits Global.System.Data.DataRow
        Private tabledtIZV_REKAP_ART As dtIZV_REKAP_ARTDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtIZV_REKAP_ART = CType(Me.Table, dtIZV_REKAP_ARTDataTable)
        End Sub
    End Class
End Class
