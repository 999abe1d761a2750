' Typed DataSet pieces of RN that none of its designer parts holds (delegates, row-change event
' classes, and the row/table classes named by the other parts), in the generator's form.
Partial Public Class RN

    Public Delegate Sub dtPrimkaKalkulacijaRowChangeEventHandler(ByVal sender As Object, ByVal e As dtPrimkaKalkulacijaRowChangeEvent)

    Public Class dtPrimkaKalkulacijaRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As dtPrimkaKalkulacijaRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As dtPrimkaKalkulacijaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As dtPrimkaKalkulacijaRow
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

    Partial Public Class dtPrimkaKalkulacijaRow
        Inherits Global.System.Data.DataRow
        Private tabledtPrimkaKalkulacija As dtPrimkaKalkulacijaDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtPrimkaKalkulacija = CType(Me.Table, dtPrimkaKalkulacijaDataTable)
        End Sub
    End Class

    Public Delegate Sub dtSKL_DOKRowChangeEventHandler(ByVal sender As Object, ByVal e As dtSKL_DOKRowChangeEvent)

    Public Class dtSKL_DOKRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As dtSKL_DOKRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As dtSKL_DOKRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As dtSKL_DOKRow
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

    Public Delegate Sub dtWORowChangeEventHandler(ByVal sender As Object, ByVal e As dtWORowChangeEvent)

    Public Class dtWORowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As dtWORow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As dtWORow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As dtWORow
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

    Partial Public Class dtWODataTable
        Inherits Global.System.Data.TypedTableBase(Of dtWORow)
        Public Sub New()
            MyBase.New
            Me.TableName = "dtWO"
            MyBase.Columns.Add(New Global.System.Data.DataColumn("WO_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("WO_DATE_CREATED", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("WO_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("IZDATNICA_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("PRIMKA_LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("USER_CREATED", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("USER_RESPONSABLE", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("WOS_NAZIV", GetType(String), Nothing, Global.System.Data.MappingType.Element))
        End Sub
        Public ReadOnly Property WO_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WO_NAME")
            End Get
        End Property
        Public ReadOnly Property WO_DATE_CREATEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WO_DATE_CREATED")
            End Get
        End Property
        Public ReadOnly Property WO_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WO_LABEL")
            End Get
        End Property
        Public ReadOnly Property IZDATNICA_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("IZDATNICA_LABEL")
            End Get
        End Property
        Public ReadOnly Property PRIMKA_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("PRIMKA_LABEL")
            End Get
        End Property
        Public ReadOnly Property USER_CREATEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("USER_CREATED")
            End Get
        End Property
        Public ReadOnly Property USER_RESPONSABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("USER_RESPONSABLE")
            End Get
        End Property
        Public ReadOnly Property WOS_NAZIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("WOS_NAZIV")
            End Get
        End Property
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtWORow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtWORow)
        End Function
    End Class

    Public Delegate Sub dtWO_STAVKERowChangeEventHandler(ByVal sender As Object, ByVal e As dtWO_STAVKERowChangeEvent)

    Public Class dtWO_STAVKERowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As dtWO_STAVKERow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As dtWO_STAVKERow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As dtWO_STAVKERow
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

    Partial Public Class dtWO_STAVKERow
        Inherits Global.System.Data.DataRow
        Private tabledtWO_STAVKE As dtWO_STAVKEDataTable
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtWO_STAVKE = CType(Me.Table, dtWO_STAVKEDataTable)
        End Sub
    End Class
End Class
