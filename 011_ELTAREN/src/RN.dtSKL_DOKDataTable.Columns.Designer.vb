Option Strict Off
Option Explicit On

' Column members of the typed table that its designer parts name but none declares, in the generator's form.
Partial Public Class RN

    Partial Public Class dtSKL_DOKDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ART_BAR_KODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnART_BAR_KOD
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ART_NAZIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnART_NAZIV
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ART_PAKIRANJEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnART_PAKIRANJE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ART_SIFRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnART_SIFRA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MAT_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAT_NAME
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MAT_SIFRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAT_SIFRA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDS_ART_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_ART_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDS_COUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_COUNT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDS_DISCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_DISCOUNT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDS_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDS_MAT_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_MAT_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDS_MJERAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_MJERA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDS_PNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_PN
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDS_PPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_PP
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDS_PRICE_JEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_PRICE_JED
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDS_PRICE_JED_PRODAJNIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_PRICE_JED_PRODAJNI
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDS_PRICE_JED_PRODAJNI_MPCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_PRICE_JED_PRODAJNI_MPC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDS_PRICE_JED_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_PRICE_JED_TOTAL
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDS_PRICE_JED_ZAVISNIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_PRICE_JED_ZAVISNI
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDS_PRICE_PAKIRANJEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_PRICE_PAKIRANJE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDS_PRICE_STAVKA_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_PRICE_STAVKA_TOTAL
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDS_SDZ_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_SDZ_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDS_STAVKA_OPISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_STAVKA_OPIS
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_DATE_DOCUMENTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_DATE_DOCUMENT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_LABEL
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SD_NAZIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSD_NAZIV
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SKL_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSKL_NAME
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL
            End Get
        End Property
    End Class

End Class
