' Completion arguments for the asynchronous calls of a SOAP web service client, one class per
' service operation, each built from the finished call's return values, error, cancel flag and
' user state. The base AsyncCompletedEventArgs keeps the error, cancel flag and user state, while
' each class keeps only the raw results array. Reading Result first checks for failure or
' cancellation and only then casts element 0 to the operation's return type. The classes differ
' only in that return type, Struct_Result or Struct_Result_2.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace org.telravo.www
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Telravo_Licence_LOGCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the return values of the finished web call. Only element 0 is read, as the result
        ''' of Telravo_Licence_LOG.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class stores the error, cancel flag and user state; Error, Cancelled and
            ' UserState expose them, and RaiseExceptionIfNecessary reads the first two.
            MyBase.New(exception, cancelled, userState)
            ' Keeps a reference to the caller's array rather than a copy, so later changes to that
            ' array show through Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Struct_Result
            Get
                ' Throws before any cast when the call failed or was cancelled: a
                ' TargetInvocationException wrapping Error, or else an InvalidOperationException.
                ' A handler should test Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Cast again on every read, with nothing cached. A value of an unrelated type
                ' throws InvalidCastException, and an empty array fails at index 0.
                Return CType(Me.results(0),Struct_Result)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Telravo_Licence_LOG2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as Telravo_Licence_LOGCompletedEventArgs. LOG2, LOG3 and LOG4 return
        ''' Struct_Result_2 rather than Struct_Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor as the LOG class; only the type that Result casts to differs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Struct_Result_2
            Get
                ' The check runs on every read of Result, not once, so each read on a failed call
                ' throws again.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Struct_Result_2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Telravo_UserLoginCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' UserLogin, LicenceInsert and every SMS call below return Struct_Result, the same type as
        ''' Telravo_Licence_LOG.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the return values of the UserLogin call, read the same way as in the LOG class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Struct_Result
            Get
                ' A failed UserLogin call surfaces as an exception when Result is read, not as a
                ' Struct_Result value.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Struct_Result)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Telravo_LicenceInsertCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Return values of the LicenceInsert call; only element 0 is used, cast to Struct_Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Struct_Result
            Get
                ' Same guard as the other classes, so Result on this class is only reachable after
                ' a successful, uncancelled call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Struct_Result)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Telravo_Licence_LOG3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Return values of the LOG3 call, read the same way as those of LOG2.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Struct_Result_2
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Struct_Result_2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Telravo_Licence_LOG4CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Return values of the LOG4 call, read the same way as those of LOG2 and LOG3.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Struct_Result_2
            Get
                ' The properties match apart from the cast, so code that moves between the LOG
                ' result and the LOG2 to LOG4 results only has to change the structure type it
                ' expects.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Struct_Result_2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Telravo_SMS_InsertCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Return values of the SMS insert call; element 0 holds the Struct_Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Struct_Result
            Get
                Me.RaiseExceptionIfNecessary
                ' If the call succeeded but element 0 holds Nothing, Result passes that on without
                ' an error.
                Return CType(Me.results(0),Struct_Result)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Telravo_SMS_SEND_CONFIRMATIONCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Return values of the SMS send confirmation call, handled like the SMS insert results.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Struct_Result
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Struct_Result)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Telravo_SMS_CANCELCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Return values of the SMS cancel operation. That cancel is the service operation's name
        ''' and is unrelated to the base Cancelled flag.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Struct_Result
            Get
                ' RaiseExceptionIfNecessary tests the base Cancelled flag, which marks a cancelled
                ' asynchronous call, not the outcome of the SMS cancel operation.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Struct_Result)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Telravo_SMS_GET_UNSENDED_SMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Return values of the call that fetches unsent SMS messages; element 0 holds the
        ''' Struct_Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Struct_Result
            Get
                Me.RaiseExceptionIfNecessary
                ' A handler can treat this result and the V2 result below with the same code,
                ' since both casts target Struct_Result.
                Return CType(Me.results(0),Struct_Result)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Telravo_SMS_GET_UNSENDED_SMS_V2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' V2 returns the same Struct_Result type as Telravo_SMS_GET_UNSENDED_SMS, so result
        ''' handling can be shared between the two.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The error, cancel flag and user state go to the base class unchanged, as in every
            ' other class here.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Struct_Result
            Get
                ' Last of the identical guards: failed or cancelled V2 calls throw here before
                ' element 0 is touched.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Struct_Result)
            End Get
        End Property
    End Class
    
End Namespace
