Option Strict Off
Option Explicit On

' Column members of the typed table that its designer parts name but none declares, in the generator's form.
Partial Public Class dsRM_DOCUMENT

    Partial Public Class dtIZV_REKAP_ARTDataTable
        Private columnAG_NAME As Global.System.Data.DataColumn
        Private columnART_ID As Global.System.Data.DataColumn
        Private columnART_IS_KOMISIJA As Global.System.Data.DataColumn
        Private columnART_MJERA As Global.System.Data.DataColumn
        Private columnART_NAZIV As Global.System.Data.DataColumn
        Private columnART_SIFRA As Global.System.Data.DataColumn
        Private columnBILL_ID As Global.System.Data.DataColumn
        Private columnCOMPANY_ID As Global.System.Data.DataColumn
        Private columnCompanyName As Global.System.Data.DataColumn
        Private columnDATE_DOCUMENT As Global.System.Data.DataColumn
        Private columnDOC_LABEL As Global.System.Data.DataColumn
        Private columnIZLAZ As Global.System.Data.DataColumn
        Private columnIZNOS_MPC As Global.System.Data.DataColumn
        Private columnIZNOS_NABAVA As Global.System.Data.DataColumn
        Private columnIZNOS_VPC As Global.System.Data.DataColumn
        Private columnMPC As Global.System.Data.DataColumn
        Private columnMPC_DISCOUNT As Global.System.Data.DataColumn
        Private columnMT_NAZIV As Global.System.Data.DataColumn
        Private columnPN_IZNOS As Global.System.Data.DataColumn
        Private columnSDS_DISCOUNT As Global.System.Data.DataColumn
        Private columnSDZ_ID As Global.System.Data.DataColumn
        Private columnSKL_NAME As Global.System.Data.DataColumn
        Private columnSTANJE As Global.System.Data.DataColumn
        Private columnSTAVKA_OPIS As Global.System.Data.DataColumn
        Private columnTAX_NAME As Global.System.Data.DataColumn
        Private columnULAZ As Global.System.Data.DataColumn
        Private columnVPC As Global.System.Data.DataColumn
        Private columnVPC_DISCOUNT As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AG_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAG_NAME
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ART_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnART_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ART_IS_KOMISIJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnART_IS_KOMISIJA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ART_MJERAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnART_MJERA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ART_NAZIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnART_NAZIV
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ART_SIFRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnART_SIFRA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BILL_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBILL_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COMPANY_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPANY_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompanyName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DATE_DOCUMENTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDATE_DOCUMENT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DOC_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOC_LABEL
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IZLAZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIZLAZ
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IZNOS_MPCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIZNOS_MPC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IZNOS_NABAVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIZNOS_NABAVA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IZNOS_VPCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIZNOS_VPC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MPCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMPC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MPC_DISCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMPC_DISCOUNT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PN_IZNOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPN_IZNOS
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDS_DISCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDS_DISCOUNT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SKL_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSKL_NAME
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STANJEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTANJE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STAVKA_OPISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTAVKA_OPIS
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TAX_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTAX_NAME
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ULAZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnULAZ
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VPCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVPC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VPC_DISCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVPC_DISCOUNT
            End Get
        End Property
    End Class

End Class
