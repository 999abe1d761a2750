' Typed DataSet pieces of dsServisniNalog that none of its designer parts holds (delegates, row-change event
' classes, and the row/table classes named by the other parts), in the generator's form.
Partial Public Class dsServisniNalog

    Public Delegate Sub dtDokumentiRowChangeEventHandler(ByVal sender As Object, ByVal e As dtDokumentiRowChangeEvent)

    Public Class dtDokumentiRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As dtDokumentiRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As dtDokumentiRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As dtDokumentiRow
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

    Public Delegate Sub dtOperacijeRowChangeEventHandler(ByVal sender As Object, ByVal e As dtOperacijeRowChangeEvent)

    Public Class dtOperacijeRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As dtOperacijeRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As dtOperacijeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As dtOperacijeRow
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

    Partial Public Class dtOperacijeRow
        Inherits Global.System.Data.DataRow
        Private tabledtOperacije As dtOperacijeDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtOperacije = CType(Me.Table, dtOperacijeDataTable)
        End Sub
    End Class

    Public Delegate Sub dtOperacijeArtikliRowChangeEventHandler(ByVal sender As Object, ByVal e As dtOperacijeArtikliRowChangeEvent)

    Public Class dtOperacijeArtikliRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As dtOperacijeArtikliRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As dtOperacijeArtikliRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As dtOperacijeArtikliRow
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

    Public Delegate Sub dtSNRowChangeEventHandler(ByVal sender As Object, ByVal e As dtSNRowChangeEvent)

    Public Class dtSNRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As dtSNRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As dtSNRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As dtSNRow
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

    Public Delegate Sub dtSN_ARTIKLIRowChangeEventHandler(ByVal sender As Object, ByVal e As dtSN_ARTIKLIRowChangeEvent)

    Public Class dtSN_ARTIKLIRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As dtSN_ARTIKLIRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As dtSN_ARTIKLIRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As dtSN_ARTIKLIRow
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
End Class
