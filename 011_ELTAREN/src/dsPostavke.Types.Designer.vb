' Typed DataSet pieces of dsPostavke that none of its designer parts holds (delegates, row-change event
' classes, and the row/table classes named by the other parts), in the generator's form.
Partial Public Class dsPostavke

    Public Delegate Sub dtDB_POSTAVKERowChangeEventHandler(ByVal sender As Object, ByVal e As dtDB_POSTAVKERowChangeEvent)

    Public Class dtDB_POSTAVKERowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As dtDB_POSTAVKERow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As dtDB_POSTAVKERow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As dtDB_POSTAVKERow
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

    Public Delegate Sub dtKorisniciRowChangeEventHandler(ByVal sender As Object, ByVal e As dtKorisniciRowChangeEvent)

    Public Class dtKorisniciRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As dtKorisniciRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As dtKorisniciRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As dtKorisniciRow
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

    Public Delegate Sub dtNU_ListRowChangeEventHandler(ByVal sender As Object, ByVal e As dtNU_ListRowChangeEvent)

    Public Class dtNU_ListRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As dtNU_ListRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As dtNU_ListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As dtNU_ListRow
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

    Partial Public Class dtNU_ListRow
        Inherits Global.System.Data.DataRow
        Private tabledtNU_List As dtNU_ListDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtNU_List = CType(Me.Table, dtNU_ListDataTable)
        End Sub
    End Class

    Public Delegate Sub dtPostavkeRacunRowChangeEventHandler(ByVal sender As Object, ByVal e As dtPostavkeRacunRowChangeEvent)

    Public Class dtPostavkeRacunRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As dtPostavkeRacunRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As dtPostavkeRacunRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As dtPostavkeRacunRow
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

    Partial Public Class dtPostavkeRacunRow
        Inherits Global.System.Data.DataRow
        Private tabledtPostavkeRacun As dtPostavkeRacunDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtPostavkeRacun = CType(Me.Table, dtPostavkeRacunDataTable)
        End Sub
    End Class
End Class
