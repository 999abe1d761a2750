Option Strict Off
Option Explicit On

' Column members of the typed table that its designer parts name but none declares, in the generator's form.
Partial Public Class dsServisniNalog

    Partial Public Class dtSNDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OIBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOIB
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PARTNER_ADDRESSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPARTNER_ADDRESS
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PARTNER_MOBILEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPARTNER_MOBILE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PARTNER_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPARTNER_NAME
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PARTNER_PHONEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPARTNER_PHONE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SN_DATUM_KUPNJE_OPREMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSN_DATUM_KUPNJE_OPREME
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SN_DATUM_OBAVJESTIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSN_DATUM_OBAVJESTI
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SN_DATUM_PREUZIMANJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSN_DATUM_PREUZIMANJA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SN_DATUM_PRIJEMAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSN_DATUM_PRIJEMA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SN_DATUM_STATUSAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSN_DATUM_STATUSA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SN_DATUM_ZAVRSETKAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSN_DATUM_ZAVRSETKA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SN_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSN_LABEL
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SN_NAPOMENAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSN_NAPOMENA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SN_OPIS_KVARAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSN_OPIS_KVARA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SN_PRILOZIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSN_PRILOZI
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SN_PROIZVOD_MODELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSN_PROIZVOD_MODEL
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SN_PROIZVOD_OPREMAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSN_PROIZVOD_OPREMA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SN_PROIZVOD_SERIJSKI_BROJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSN_PROIZVOD_SERIJSKI_BROJ
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VLASNIK_PHONEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVLASNIK_PHONE
            End Get
        End Property
    End Class

End Class
