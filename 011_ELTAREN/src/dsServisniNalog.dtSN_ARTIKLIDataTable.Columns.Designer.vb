Option Strict Off
Option Explicit On

' Column members of the typed table that its designer parts name but none declares, in the generator's form.
Partial Public Class dsServisniNalog

    Partial Public Class dtSN_ARTIKLIDataTable
        Private columnART_SIFRA As Global.System.Data.DataColumn
        Private columnART_SIFRA_KPD As Global.System.Data.DataColumn
        Private columnSNA_ART_ID As Global.System.Data.DataColumn
        Private columnSNA_ART_OPIS As Global.System.Data.DataColumn
        Private columnSNA_ART_OPIS2 As Global.System.Data.DataColumn
        Private columnSNA_COUNT As Global.System.Data.DataColumn
        Private columnSNA_DISCOUNT As Global.System.Data.DataColumn
        Private columnSNA_ID As Global.System.Data.DataColumn
        Private columnSNA_IS_DODATNO As Global.System.Data.DataColumn
        Private columnSNA_MJERA As Global.System.Data.DataColumn
        Private columnSNA_MPC As Global.System.Data.DataColumn
        Private columnSNA_MPC_WITH_DISCOUNT As Global.System.Data.DataColumn
        Private columnSNA_OF_ID As Global.System.Data.DataColumn
        Private columnSNA_ORDER As Global.System.Data.DataColumn
        Private columnSNA_ORDER_LABEL As Global.System.Data.DataColumn
        Private columnSNA_PN As Global.System.Data.DataColumn
        Private columnSNA_PRICE As Global.System.Data.DataColumn
        Private columnSNA_SN_ID As Global.System.Data.DataColumn
        Private columnSNA_TAX_ID As Global.System.Data.DataColumn
        Private columnSNA_USR_ID As Global.System.Data.DataColumn
        Private columnTAX_VALUE As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ART_SIFRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnART_SIFRA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ART_SIFRA_KPDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnART_SIFRA_KPD
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNA_ART_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNA_ART_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNA_ART_OPISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNA_ART_OPIS
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNA_ART_OPIS2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNA_ART_OPIS2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNA_COUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNA_COUNT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNA_DISCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNA_DISCOUNT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNA_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNA_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNA_IS_DODATNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNA_IS_DODATNO
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNA_MJERAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNA_MJERA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNA_MPCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNA_MPC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNA_MPC_WITH_DISCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNA_MPC_WITH_DISCOUNT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNA_OF_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNA_OF_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNA_ORDERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNA_ORDER
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNA_ORDER_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNA_ORDER_LABEL
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNA_PNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNA_PN
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNA_PRICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNA_PRICE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNA_SN_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNA_SN_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNA_TAX_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNA_TAX_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNA_USR_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNA_USR_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TAX_VALUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTAX_VALUE
            End Get
        End Property
    End Class

End Class
