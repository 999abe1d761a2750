Option Strict Off
Option Explicit On

' Column members of the typed table that its designer parts name but none declares, in the generator's form.
Partial Public Class dsRM_DOCUMENT

    Partial Public Class RM_ZAGLAVLJEDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BL_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBL_LABEL
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompanyName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KontaktColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKontakt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_BILL_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_BILL_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_COMPANY_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_COMPANY_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_CONTACT_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_CONTACT_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_DATE_CREATEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_DATE_CREATED
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_DATE_DOCUMENTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_DATE_DOCUMENT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_DATE_DOCUMENT_PARTNERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_DATE_DOCUMENT_PARTNER
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_DELIVERY_LOCATIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_DELIVERY_LOCATION
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_DESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_DESCRIPTION
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_DOCUMENT_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_DOCUMENT_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_INV_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_INV_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_LABEL
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_PARTNER_DOCUMENT_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_PARTNER_DOCUMENT_NAME
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_PC_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_PC_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_PRICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_PRICE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_SKL_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_SKL_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_SKL_ID_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_SKL_ID_2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_SN_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_SN_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_SO_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_SO_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_URA_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_URA_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_USR_ID_CREATEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_USR_ID_CREATED
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_VALUTA_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_VALUTA_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_VALUTA_TECAJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_VALUTA_TECAJ
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SDZ_WO_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDZ_WO_ID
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
        Public ReadOnly Property SKL_NAME_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSKL_NAME_2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SN_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSN_LABEL
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SO_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSO_LABEL
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property USER_CREATEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSER_CREATED
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VAL_NAZIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAL_NAZIV
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WO_LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWO_LABEL
            End Get
        End Property
    End Class

End Class
