Option Strict Off
Option Explicit On

Partial Public Class dsRM_DOCUMENT
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RM_ZAGLAVLJERow
        Inherits Global.System.Data.DataRow
        
        Private tableRM_ZAGLAVLJE As RM_ZAGLAVLJEDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDZ_BILL_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.SDZ_BILL_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDZ_BILL_ID' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.SDZ_BILL_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDZ_URA_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.SDZ_URA_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDZ_URA_ID' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.SDZ_URA_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDZ_WO_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.SDZ_WO_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDZ_WO_ID' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.SDZ_WO_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDZ_SN_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.SDZ_SN_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDZ_SN_ID' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.SDZ_SN_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDZ_SO_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.SDZ_SO_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDZ_SO_ID' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.SDZ_SO_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDZ_INV_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.SDZ_INV_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDZ_INV_ID' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.SDZ_INV_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDZ_DESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.SDZ_DESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDZ_DESCRIPTION' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.SDZ_DESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDZ_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.SDZ_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDZ_LABEL' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.SDZ_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDZ_PARTNER_DOCUMENT_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.SDZ_PARTNER_DOCUMENT_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDZ_PARTNER_DOCUMENT_NAME' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.SDZ_PARTNER_DOCUMENT_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDZ_VALUTA_TECAJ() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.SDZ_VALUTA_TECAJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDZ_VALUTA_TECAJ' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.SDZ_VALUTA_TECAJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDZ_VALUTA_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.SDZ_VALUTA_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDZ_VALUTA_ID' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.SDZ_VALUTA_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SKL_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.SKL_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SKL_NAME' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.SKL_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property USER_CREATED() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.USER_CREATEDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USER_CREATED' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.USER_CREATEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SKL_NAME_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.SKL_NAME_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SKL_NAME_2' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.SKL_NAME_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SD_NAZIV() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.SD_NAZIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SD_NAZIV' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.SD_NAZIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CompanyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.CompanyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompanyName' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.CompanyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kontakt() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.KontaktColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kontakt' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.KontaktColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.BL_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BL_LABEL' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.BL_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SN_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.SN_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN_LABEL' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.SN_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SO_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.SO_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SO_LABEL' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.SO_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WO_LABEL() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.WO_LABELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WO_LABEL' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.WO_LABELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VAL_NAZIV() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.VAL_NAZIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VAL_NAZIV' in table 'RM_ZAGLAVLJE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.VAL_NAZIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SDZ_DELIVERY_LOCATION() As String
            Get
                Try 
                    Return CType(Me(Me.tableRM_ZAGLAVLJE.SDZ_DELIVERY_LOCATIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDZ_DELIVERY_LOCATION' in table 'RM_ZAGLAVLJE' is DBNull." & _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableRM_ZAGLAVLJE.SDZ_DELIVERY_LOCATIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDZ_IDNull() As Boolean
            Return Me.IsNull(Me.tableRM_ZAGLAVLJE.SDZ_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDZ_IDNull()
            Me(Me.tableRM_ZAGLAVLJE.SDZ_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDZ_COMPANY_IDNull() As Boolean
            Return Me.IsNull(Me.tableRM_ZAGLAVLJE.SDZ_COMPANY_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDZ_COMPANY_IDNull()
            Me(Me.tableRM_ZAGLAVLJE.SDZ_COMPANY_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDZ_CONTACT_IDNull() As Boolean
            Return Me.IsNull(Me.tableRM_ZAGLAVLJE.SDZ_CONTACT_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDZ_CONTACT_IDNull()
            Me(Me.tableRM_ZAGLAVLJE.SDZ_CONTACT_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDZ_SKL_IDNull() As Boolean
            Return Me.IsNull(Me.tableRM_ZAGLAVLJE.SDZ_SKL_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDZ_SKL_IDNull()
            Me(Me.tableRM_ZAGLAVLJE.SDZ_SKL_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDZ_SKL_ID_2Null() As Boolean
            Return Me.IsNull(Me.tableRM_ZAGLAVLJE.SDZ_SKL_ID_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDZ_SKL_ID_2Null()
            Me(Me.tableRM_ZAGLAVLJE.SDZ_SKL_ID_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDZ_DOCUMENT_IDNull() As Boolean
            Return Me.IsNull(Me.tableRM_ZAGLAVLJE.SDZ_DOCUMENT_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDZ_DOCUMENT_IDNull()
            Me(Me.tableRM_ZAGLAVLJE.SDZ_DOCUMENT_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDZ_USR_ID_CREATEDNull() As Boolean
            Return Me.IsNull(Me.tableRM_ZAGLAVLJE.SDZ_USR_ID_CREATEDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDZ_USR_ID_CREATEDNull()
            Me(Me.tableRM_ZAGLAVLJE.SDZ_USR_ID_CREATEDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDZ_DATE_CREATEDNull() As Boolean
            Return Me.IsNull(Me.tableRM_ZAGLAVLJE.SDZ_DATE_CREATEDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDZ_DATE_CREATEDNull()
            Me(Me.tableRM_ZAGLAVLJE.SDZ_DATE_CREATEDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDZ_DATE_DOCUMENTNull() As Boolean
            Return Me.IsNull(Me.tableRM_ZAGLAVLJE.SDZ_DATE_DOCUMENTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDZ_DATE_DOCUMENTNull()
            Me(Me.tableRM_ZAGLAVLJE.SDZ_DATE_DOCUMENTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDZ_DATE_DOCUMENT_PARTNERNull() As Boolean
            Return Me.IsNull(Me.tableRM_ZAGLAVLJE.SDZ_DATE_DOCUMENT_PARTNERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDZ_DATE_DOCUMENT_PARTNERNull()
            Me(Me.tableRM_ZAGLAVLJE.SDZ_DATE_DOCUMENT_PARTNERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDZ_PRICENull() As Boolean
            Return Me.IsNull(Me.tableRM_ZAGLAVLJE.SDZ_PRICEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDZ_PRICENull()
            Me(Me.tableRM_ZAGLAVLJE.SDZ_PRICEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDZ_PC_IDNull() As Boolean
            Return Me.IsNull(Me.tableRM_ZAGLAVLJE.SDZ_PC_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDZ_PC_IDNull()
            Me(Me.tableRM_ZAGLAVLJE.SDZ_PC_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSDZ_BILL_IDNull() As Boolean
            Return Me.IsNull(Me.tableRM_ZAGLAVLJE.SDZ_BILL_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSDZ_BILL_IDNull()
            Me(Me.tableRM_ZAGLAVLJE.SDZ_BILL_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
