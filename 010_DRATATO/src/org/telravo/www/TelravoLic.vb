' Wraps a remote SOAP web service as a client class. Each remote operation gets a blocking method
' that sends its arguments through Invoke and casts the first result. It also gets a pair of Async
' overloads that start the same call through InvokeAsync and report back through a matching
' Completed event. The endpoint URL comes from application settings when an instance is built. The
' Url and UseDefaultCredentials properties share one private flag: default credentials are
' switched on automatically for a localhost endpoint on port 1024 or higher, and switched off
' again when the URL moves elsewhere, unless the caller chose the credentials setting. Each async
' path lazily creates one callback per operation, which turns the base class's completion data
' into that operation's typed event arguments.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace org.telravo.www
    
    ''' <summary>
    ''' WebServiceBinding names the binding and XML namespace this client uses, DebuggerStepThrough
    ''' makes the debugger step over these members, and DesignerCategory("code") makes the IDE open
    ''' the class in the code editor rather than a designer. Inheriting SoapHttpClientProtocol
    ''' supplies Invoke, InvokeAsync, the HTTP transport and the XML serialization; this class only
    ''' maps operation names and argument arrays onto them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="TelravoLicSoap", [Namespace]:="http://telravo.example/TELRAVO/TelravoLic")>  _
    Public Class TelravoLic
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One callback field per remote operation. Each stays Nothing until the first Async call
        ''' for that operation assigns it, and later Async calls reuse the same delegate instead of
        ''' building a new one.
        ''' </summary>
        Private Telravo_Licence_LOGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Telravo_Licence_LOG2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private Telravo_UserLoginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Telravo_LicenceInsertOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Telravo_Licence_LOG3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private Telravo_Licence_LOG4OperationCompleted As System.Threading.SendOrPostCallback
        
        Private Telravo_SMS_InsertOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Telravo_SMS_SEND_CONFIRMATIONOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Telravo_SMS_CANCELOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Telravo_SMS_GET_UNSENDED_SMSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The V2 operation keeps its own callback, separate from the one above, so its replies go
        ''' to its own event and not to Telravo_SMS_GET_UNSENDED_SMSCompleted.
        ''' </summary>
        Private Telravo_SMS_GET_UNSENDED_SMS_V2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the caller, rather than the constructor's localhost check, decided
        ''' UseDefaultCredentials. It starts False; the constructor sets it True for non-local URLs,
        ''' and the shadowed UseDefaultCredentials setter sets it True on every write. The Url
        ''' setter reads it to decide whether it may turn default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url property, so the setter's local-to-remote check also
            ' runs here while useDefaultCredentialsSetExplicitly still holds its initial False.
            ' Because the value comes from My.MySettings, the endpoint can be changed in the
            ' application's configuration without changing code.
            Me.Url = My.MySettings.Default.DRATATO_org_telravo_www_TelravoLic
            ' A localhost endpoint on port 1024 or above, for example localhost with port 8080, is
            ' treated as a local service and gets the current Windows user's credentials. Plain
            ' http to localhost with no port uses port 80 and takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This must come after the line above. The shadowed UseDefaultCredentials setter
                ' has just set the flag to True, and resetting it to False marks the credentials
                ' as chosen automatically, which lets a later move to a remote Url turn them off
                ' again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any URL that is not local, the flag is set True so the Url setter never
                ' touches UseDefaultCredentials afterwards; it keeps whatever the base class holds
                ' until the caller changes it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also undo credentials that the
        ''' constructor switched on automatically. Reads pass straight through to the base value.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are dropped only when all three conditions hold: the current
                ' URL is local, the flag says the constructor rather than the caller set them, and
                ' the new URL is not local. Example: built with localhost on port 5000, then Url
                ' is set to a remote host, so UseDefaultCredentials becomes False. If the caller
                ' had set UseDefaultCredentials in between, it is left as they set it.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly rather than the shadowed property, so the flag stays
                    ' False. A later switch back to a local URL does not turn credentials on
                    ' again, because only the constructor ever sets them True automatically.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the check, because the check needs the old URL still in
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any write from outside, even one that repeats the
        ''' current value, marks the choice as explicit and stops the Url setter from overriding it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' One event per operation. Each is raised only by that operation's own completion handler,
        ''' so a subscriber here receives replies from Telravo_Licence_LOGAsync calls alone.
        ''' </summary>
        Public Event Telravo_Licence_LOGCompleted As Telravo_Licence_LOGCompletedEventHandler
        
        Public Event Telravo_Licence_LOG2Completed As Telravo_Licence_LOG2CompletedEventHandler
        
        Public Event Telravo_UserLoginCompleted As Telravo_UserLoginCompletedEventHandler
        
        Public Event Telravo_LicenceInsertCompleted As Telravo_LicenceInsertCompletedEventHandler
        
        Public Event Telravo_Licence_LOG3Completed As Telravo_Licence_LOG3CompletedEventHandler
        
        Public Event Telravo_Licence_LOG4Completed As Telravo_Licence_LOG4CompletedEventHandler
        
        Public Event Telravo_SMS_InsertCompleted As Telravo_SMS_InsertCompletedEventHandler
        
        Public Event Telravo_SMS_SEND_CONFIRMATIONCompleted As Telravo_SMS_SEND_CONFIRMATIONCompletedEventHandler
        
        Public Event Telravo_SMS_CANCELCompleted As Telravo_SMS_CANCELCompletedEventHandler
        
        Public Event Telravo_SMS_GET_UNSENDED_SMSCompleted As Telravo_SMS_GET_UNSENDED_SMSCompletedEventHandler
        
        Public Event Telravo_SMS_GET_UNSENDED_SMS_V2Completed As Telravo_SMS_GET_UNSENDED_SMS_V2CompletedEventHandler
        
        ''' <summary>
        ''' This attribute sets the SOAPAction and the wrapper element. With Wrapped style and
        ''' Literal use, the request body is one element named after the operation in the request
        ''' namespace, holding one child per parameter. Each child element takes the parameter's
        ''' name as written, so renaming a parameter in any method here changes what is sent on the
        ''' wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://telravo.example/TELRAVO/TelravoLic/Telravo_Licence_LOG", RequestNamespace:="http://telravo.example/TELRAVO/TelravoLic", ResponseNamespace:="http://telravo.example/TELRAVO/TelravoLic", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Telravo_Licence_LOG(ByVal sLicence As String, ByVal sCompany As String, ByVal sOIB As String, ByVal sUser As String, ByVal sVersion As String, ByVal inDate As Date) As Struct_Result
            ' Invoke finds this method's metadata by the name given and serializes the array
            ' elements as its parameters in position order. The array must therefore match the
            ' signature in count and order. The call blocks until the reply arrives, and a SOAP
            ' fault returned by the server is thrown as a SoapException.
            Dim results() As Object = Me.Invoke("Telravo_Licence_LOG", New Object() {sLicence, sCompany, sOIB, sUser, sVersion, inDate})
            ' results(0) holds the unwrapped return element. The cast assumes the reply
            ' deserialized to Struct_Result.
            Return CType(results(0),Struct_Result)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState, so the completion event cannot
        ''' tell this call apart from other calls started the same way.
        ''' </summary>
        Public Overloads Sub Telravo_Licence_LOGAsync(ByVal sLicence As String, ByVal sCompany As String, ByVal sOIB As String, ByVal sUser As String, ByVal sVersion As String, ByVal inDate As Date)
            Me.Telravo_Licence_LOGAsync(sLicence, sCompany, sOIB, sUser, sVersion, inDate, Nothing)
        End Sub
        
        Public Overloads Sub Telravo_Licence_LOGAsync(ByVal sLicence As String, ByVal sCompany As String, ByVal sOIB As String, ByVal sUser As String, ByVal sVersion As String, ByVal inDate As Date, ByVal userState As Object)
            ' Creates the callback on first use and keeps it, so repeated Async calls share one
            ' delegate.
            If (Me.Telravo_Licence_LOGOperationCompleted Is Nothing) Then
                Me.Telravo_Licence_LOGOperationCompleted = AddressOf Me.OnTelravo_Licence_LOGOperationCompleted
            End If
            ' Returns at once; the reply comes later through the callback. The userState object is
            ' handed back unchanged in the event arguments, and CancelAsync uses it to pick which
            ' pending call to cancel.
            Me.InvokeAsync("Telravo_Licence_LOG", New Object() {sLicence, sCompany, sOIB, sUser, sVersion, inDate}, Me.Telravo_Licence_LOGOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the async call ends. It is posted through the synchronization context that was
        ''' current when InvokeAsync was called, so for a Windows Forms caller it runs on the UI
        ''' thread. arg is cast to the base class's InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnTelravo_Licence_LOGOperationCompleted(ByVal arg As Object)
            ' TelravoLic_Licence_LOGCompletedEvent is the hidden backing field VB creates for the
            ' event. If no handler is attached, the result and any error are discarded without
            ' notice.
            If (Not (Me.Telravo_Licence_LOGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. A subscriber
                ' should check Error and Cancelled before reading the result.
                RaiseEvent Telravo_Licence_LOGCompleted(Me, New Telravo_Licence_LOGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same call as Telravo_Licence_LOG with dbName added at the end. The reply is a
        ''' Struct_Result_2, not a Struct_Result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://telravo.example/TELRAVO/TelravoLic/Telravo_Licence_LOG2", RequestNamespace:="http://telravo.example/TELRAVO/TelravoLic", ResponseNamespace:="http://telravo.example/TELRAVO/TelravoLic", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Telravo_Licence_LOG2(ByVal sLicence As String, ByVal sCompany As String, ByVal sOIB As String, ByVal sUser As String, ByVal sVersion As String, ByVal inDate As Date, ByVal dbName As String) As Struct_Result_2
            ' dbName goes last in the array, matching its place in the signature. Moving it would
            ' send the values under the wrong parameter elements.
            Dim results() As Object = Me.Invoke("Telravo_Licence_LOG2", New Object() {sLicence, sCompany, sOIB, sUser, sVersion, inDate, dbName})
            ' The reply type here is Struct_Result_2, as it is for LOG3 and LOG4; every other
            ' operation in this class returns Struct_Result.
            Return CType(results(0),Struct_Result_2)
        End Function
        
        Public Overloads Sub Telravo_Licence_LOG2Async(ByVal sLicence As String, ByVal sCompany As String, ByVal sOIB As String, ByVal sUser As String, ByVal sVersion As String, ByVal inDate As Date, ByVal dbName As String)
            Me.Telravo_Licence_LOG2Async(sLicence, sCompany, sOIB, sUser, sVersion, inDate, dbName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy callback setup as the LOG overload, but stored in its own field so LOG2
        ''' replies raise Telravo_Licence_LOG2Completed.
        ''' </summary>
        Public Overloads Sub Telravo_Licence_LOG2Async(ByVal sLicence As String, ByVal sCompany As String, ByVal sOIB As String, ByVal sUser As String, ByVal sVersion As String, ByVal inDate As Date, ByVal dbName As String, ByVal userState As Object)
            If (Me.Telravo_Licence_LOG2OperationCompleted Is Nothing) Then
                Me.Telravo_Licence_LOG2OperationCompleted = AddressOf Me.OnTelravo_Licence_LOG2OperationCompleted
            End If
            Me.InvokeAsync("Telravo_Licence_LOG2", New Object() {sLicence, sCompany, sOIB, sUser, sVersion, inDate, dbName}, Me.Telravo_Licence_LOG2OperationCompleted, userState)
        End Sub
        
        Private Sub OnTelravo_Licence_LOG2OperationCompleted(ByVal arg As Object)
            If (Not (Me.Telravo_Licence_LOG2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments type is specific to LOG2, so a subscriber receives the
                ' Struct_Result_2 reply rather than the Struct_Result used by the LOG event.
                RaiseEvent Telravo_Licence_LOG2Completed(Me, New Telravo_Licence_LOG2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://telravo.example/TELRAVO/TelravoLic/Telravo_UserLogin", RequestNamespace:="http://telravo.example/TELRAVO/TelravoLic", ResponseNamespace:="http://telravo.example/TELRAVO/TelravoLic", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Telravo_UserLogin(ByVal m_username As String, ByVal m_password As String) As Struct_Result
            ' Sends two elements, m_username and m_password, named exactly as these parameters
            ' are. The reply uses the same Struct_Result type as Telravo_Licence_LOG.
            Dim results() As Object = Me.Invoke("Telravo_UserLogin", New Object() {m_username, m_password})
            Return CType(results(0),Struct_Result)
        End Function
        
        Public Overloads Sub Telravo_UserLoginAsync(ByVal m_username As String, ByVal m_password As String)
            Me.Telravo_UserLoginAsync(m_username, m_password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Works like the other Async overloads: the callback is created once, and userState
        ''' travels back in Telravo_UserLoginCompleted.
        ''' </summary>
        Public Overloads Sub Telravo_UserLoginAsync(ByVal m_username As String, ByVal m_password As String, ByVal userState As Object)
            If (Me.Telravo_UserLoginOperationCompleted Is Nothing) Then
                Me.Telravo_UserLoginOperationCompleted = AddressOf Me.OnTelravo_UserLoginOperationCompleted
            End If
            Me.InvokeAsync("Telravo_UserLogin", New Object() {m_username, m_password}, Me.Telravo_UserLoginOperationCompleted, userState)
        End Sub
        
        Private Sub OnTelravo_UserLoginOperationCompleted(ByVal arg As Object)
            If (Not (Me.Telravo_UserLoginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Telravo_UserLoginCompleted(Me, New Telravo_UserLoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://telravo.example/TELRAVO/TelravoLic/Telravo_LicenceInsert", RequestNamespace:="http://telravo.example/TELRAVO/TelravoLic", ResponseNamespace:="http://telravo.example/TELRAVO/TelravoLic", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Telravo_LicenceInsert(ByVal username As String, ByVal password As String, ByVal LICENCE_TOTAL As String, ByVal CPUId As String, ByVal BiosSerialNumber As String, ByVal MACAddress As String, ByVal CompanyName As String, ByVal CompanyOIB As String, ByVal DESC As String, ByVal HWid As String) As Struct_Result
            ' Ten values in fixed order: the two credentials, then LICENCE_TOTAL, the three
            ' hardware values, the two company values, DESC and HWid. LICENCE_TOTAL is declared as
            ' String, so any count is sent as text.
            Dim results() As Object = Me.Invoke("Telravo_LicenceInsert", New Object() {username, password, LICENCE_TOTAL, CPUId, BiosSerialNumber, MACAddress, CompanyName, CompanyOIB, DESC, HWid})
            Return CType(results(0),Struct_Result)
        End Function
        
        Public Overloads Sub Telravo_LicenceInsertAsync(ByVal username As String, ByVal password As String, ByVal LICENCE_TOTAL As String, ByVal CPUId As String, ByVal BiosSerialNumber As String, ByVal MACAddress As String, ByVal CompanyName As String, ByVal CompanyOIB As String, ByVal DESC As String, ByVal HWid As String)
            Me.Telravo_LicenceInsertAsync(username, password, LICENCE_TOTAL, CPUId, BiosSerialNumber, MACAddress, CompanyName, CompanyOIB, DESC, HWid, Nothing)
        End Sub
        
        Public Overloads Sub Telravo_LicenceInsertAsync(ByVal username As String, ByVal password As String, ByVal LICENCE_TOTAL As String, ByVal CPUId As String, ByVal BiosSerialNumber As String, ByVal MACAddress As String, ByVal CompanyName As String, ByVal CompanyOIB As String, ByVal DESC As String, ByVal HWid As String, ByVal userState As Object)
            If (Me.Telravo_LicenceInsertOperationCompleted Is Nothing) Then
                Me.Telravo_LicenceInsertOperationCompleted = AddressOf Me.OnTelravo_LicenceInsertOperationCompleted
            End If
            ' The array matches the ten-parameter signature above; adding a parameter means
            ' changing the signature, this array and the synchronous array together.
            Me.InvokeAsync("Telravo_LicenceInsert", New Object() {username, password, LICENCE_TOTAL, CPUId, BiosSerialNumber, MACAddress, CompanyName, CompanyOIB, DESC, HWid}, Me.Telravo_LicenceInsertOperationCompleted, userState)
        End Sub
        
        Private Sub OnTelravo_LicenceInsertOperationCompleted(ByVal arg As Object)
            If (Not (Me.Telravo_LicenceInsertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event carries the LicenceInsert reply and the caller's userState. If no
                ' handler is attached, nothing is raised.
                RaiseEvent Telravo_LicenceInsertCompleted(Me, New Telravo_LicenceInsertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Extends the LOG2 parameters with three Date values and sNetworkPath. Date is a value
        ''' type, so all three are always present in the request; a Date the caller never set goes
        ''' out as its default value rather than being left out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://telravo.example/TELRAVO/TelravoLic/Telravo_Licence_LOG3", RequestNamespace:="http://telravo.example/TELRAVO/TelravoLic", ResponseNamespace:="http://telravo.example/TELRAVO/TelravoLic", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Telravo_Licence_LOG3(ByVal sLicence As String, ByVal sCompany As String, ByVal sOIB As String, ByVal sUser As String, ByVal sVersion As String, ByVal inDate As Date, ByVal dbName As String, ByVal SYS_DATE_BACKUP_FOOL As Date, ByVal SYS_DATE_BACKUP_DIFF As Date, ByVal SYS_DATE_BACKUP_NETWORK As Date, ByVal sNetworkPath As String) As Struct_Result_2
            ' Eleven elements: the seven LOG2 values in the same order, then the three backup
            ' dates and sNetworkPath.
            Dim results() As Object = Me.Invoke("Telravo_Licence_LOG3", New Object() {sLicence, sCompany, sOIB, sUser, sVersion, inDate, dbName, SYS_DATE_BACKUP_FOOL, SYS_DATE_BACKUP_DIFF, SYS_DATE_BACKUP_NETWORK, sNetworkPath})
            Return CType(results(0),Struct_Result_2)
        End Function
        
        Public Overloads Sub Telravo_Licence_LOG3Async(ByVal sLicence As String, ByVal sCompany As String, ByVal sOIB As String, ByVal sUser As String, ByVal sVersion As String, ByVal inDate As Date, ByVal dbName As String, ByVal SYS_DATE_BACKUP_FOOL As Date, ByVal SYS_DATE_BACKUP_DIFF As Date, ByVal SYS_DATE_BACKUP_NETWORK As Date, ByVal sNetworkPath As String)
            Me.Telravo_Licence_LOG3Async(sLicence, sCompany, sOIB, sUser, sVersion, inDate, dbName, SYS_DATE_BACKUP_FOOL, SYS_DATE_BACKUP_DIFF, SYS_DATE_BACKUP_NETWORK, sNetworkPath, Nothing)
        End Sub
        
        Public Overloads Sub Telravo_Licence_LOG3Async(ByVal sLicence As String, ByVal sCompany As String, ByVal sOIB As String, ByVal sUser As String, ByVal sVersion As String, ByVal inDate As Date, ByVal dbName As String, ByVal SYS_DATE_BACKUP_FOOL As Date, ByVal SYS_DATE_BACKUP_DIFF As Date, ByVal SYS_DATE_BACKUP_NETWORK As Date, ByVal sNetworkPath As String, ByVal userState As Object)
            If (Me.Telravo_Licence_LOG3OperationCompleted Is Nothing) Then
                Me.Telravo_Licence_LOG3OperationCompleted = AddressOf Me.OnTelravo_Licence_LOG3OperationCompleted
            End If
            ' The argument array must stay identical to the one in Telravo_Licence_LOG3, because
            ' both are serialized against the same parameter list.
            Me.InvokeAsync("Telravo_Licence_LOG3", New Object() {sLicence, sCompany, sOIB, sUser, sVersion, inDate, dbName, SYS_DATE_BACKUP_FOOL, SYS_DATE_BACKUP_DIFF, SYS_DATE_BACKUP_NETWORK, sNetworkPath}, Me.Telravo_Licence_LOG3OperationCompleted, userState)
        End Sub
        
        Private Sub OnTelravo_Licence_LOG3OperationCompleted(ByVal arg As Object)
            If (Not (Me.Telravo_Licence_LOG3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Telravo_Licence_LOG3Completed(Me, New Telravo_Licence_LOG3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://telravo.example/TELRAVO/TelravoLic/Telravo_Licence_LOG4", RequestNamespace:="http://telravo.example/TELRAVO/TelravoLic", ResponseNamespace:="http://telravo.example/TELRAVO/TelravoLic", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Telravo_Licence_LOG4(ByVal sLicence As String, ByVal sCompany As String, ByVal sOIB As String, ByVal sUser As String, ByVal sVersion As String, ByVal inDate As Date, ByVal dbName As String, ByVal SYS_DATE_BACKUP_FOOL As Date, ByVal SYS_DATE_BACKUP_DIFF As Date, ByVal SYS_DATE_BACKUP_NETWORK As Date, ByVal sNetworkPath As String, ByVal WIN_USER As String, ByVal IS_ARHIVED As Boolean) As Struct_Result_2
            ' Thirteen elements: the eleven LOG3 values in the same order, followed by WIN_USER
            ' and IS_ARHIVED. IS_ARHIVED is a Boolean, so it is always sent, as False when the
            ' caller does not need it.
            Dim results() As Object = Me.Invoke("Telravo_Licence_LOG4", New Object() {sLicence, sCompany, sOIB, sUser, sVersion, inDate, dbName, SYS_DATE_BACKUP_FOOL, SYS_DATE_BACKUP_DIFF, SYS_DATE_BACKUP_NETWORK, sNetworkPath, WIN_USER, IS_ARHIVED})
            Return CType(results(0),Struct_Result_2)
        End Function
        
        Public Overloads Sub Telravo_Licence_LOG4Async(ByVal sLicence As String, ByVal sCompany As String, ByVal sOIB As String, ByVal sUser As String, ByVal sVersion As String, ByVal inDate As Date, ByVal dbName As String, ByVal SYS_DATE_BACKUP_FOOL As Date, ByVal SYS_DATE_BACKUP_DIFF As Date, ByVal SYS_DATE_BACKUP_NETWORK As Date, ByVal sNetworkPath As String, ByVal WIN_USER As String, ByVal IS_ARHIVED As Boolean)
            Me.Telravo_Licence_LOG4Async(sLicence, sCompany, sOIB, sUser, sVersion, inDate, dbName, SYS_DATE_BACKUP_FOOL, SYS_DATE_BACKUP_DIFF, SYS_DATE_BACKUP_NETWORK, sNetworkPath, WIN_USER, IS_ARHIVED, Nothing)
        End Sub
        
        Public Overloads Sub Telravo_Licence_LOG4Async(ByVal sLicence As String, ByVal sCompany As String, ByVal sOIB As String, ByVal sUser As String, ByVal sVersion As String, ByVal inDate As Date, ByVal dbName As String, ByVal SYS_DATE_BACKUP_FOOL As Date, ByVal SYS_DATE_BACKUP_DIFF As Date, ByVal SYS_DATE_BACKUP_NETWORK As Date, ByVal sNetworkPath As String, ByVal WIN_USER As String, ByVal IS_ARHIVED As Boolean, ByVal userState As Object)
            If (Me.Telravo_Licence_LOG4OperationCompleted Is Nothing) Then
                Me.Telravo_Licence_LOG4OperationCompleted = AddressOf Me.OnTelravo_Licence_LOG4OperationCompleted
            End If
            ' Same array as the synchronous LOG4 call. The callback field is created on first use
            ' and then reused.
            Me.InvokeAsync("Telravo_Licence_LOG4", New Object() {sLicence, sCompany, sOIB, sUser, sVersion, inDate, dbName, SYS_DATE_BACKUP_FOOL, SYS_DATE_BACKUP_DIFF, SYS_DATE_BACKUP_NETWORK, sNetworkPath, WIN_USER, IS_ARHIVED}, Me.Telravo_Licence_LOG4OperationCompleted, userState)
        End Sub
        
        Private Sub OnTelravo_Licence_LOG4OperationCompleted(ByVal arg As Object)
            If (Not (Me.Telravo_Licence_LOG4CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises Telravo_Licence_LOG4Completed with the base class's results; the reply
                ' inside is the Struct_Result_2 returned by LOG4.
                RaiseEvent Telravo_Licence_LOG4Completed(Me, New Telravo_Licence_LOG4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://telravo.example/TELRAVO/TelravoLic/Telravo_SMS_Insert", RequestNamespace:="http://telravo.example/TELRAVO/TelravoLic", ResponseNamespace:="http://telravo.example/TELRAVO/TelravoLic", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Telravo_SMS_Insert(ByVal OIB As String, ByVal SMS_password As String, ByVal LICENCE As String, ByVal SMS_Number As String, ByVal SMS_MESSAGE As String, ByVal OBJECT_ID As Integer, ByVal ID_INTERNAL_ID As Integer, ByVal SMS_ID_U As String, ByVal PP_OZNAKA As String, ByVal sSubject As String) As Struct_Result
            ' Ten elements in signature order. OBJECT_ID and ID_INTERNAL_ID are Integers, so they
            ' are always present in the request, even when they hold 0.
            Dim results() As Object = Me.Invoke("Telravo_SMS_Insert", New Object() {OIB, SMS_password, LICENCE, SMS_Number, SMS_MESSAGE, OBJECT_ID, ID_INTERNAL_ID, SMS_ID_U, PP_OZNAKA, sSubject})
            Return CType(results(0),Struct_Result)
        End Function
        
        Public Overloads Sub Telravo_SMS_InsertAsync(ByVal OIB As String, ByVal SMS_password As String, ByVal LICENCE As String, ByVal SMS_Number As String, ByVal SMS_MESSAGE As String, ByVal OBJECT_ID As Integer, ByVal ID_INTERNAL_ID As Integer, ByVal SMS_ID_U As String, ByVal PP_OZNAKA As String, ByVal sSubject As String)
            Me.Telravo_SMS_InsertAsync(OIB, SMS_password, LICENCE, SMS_Number, SMS_MESSAGE, OBJECT_ID, ID_INTERNAL_ID, SMS_ID_U, PP_OZNAKA, sSubject, Nothing)
        End Sub
        
        Public Overloads Sub Telravo_SMS_InsertAsync(ByVal OIB As String, ByVal SMS_password As String, ByVal LICENCE As String, ByVal SMS_Number As String, ByVal SMS_MESSAGE As String, ByVal OBJECT_ID As Integer, ByVal ID_INTERNAL_ID As Integer, ByVal SMS_ID_U As String, ByVal PP_OZNAKA As String, ByVal sSubject As String, ByVal userState As Object)
            If (Me.Telravo_SMS_InsertOperationCompleted Is Nothing) Then
                Me.Telravo_SMS_InsertOperationCompleted = AddressOf Me.OnTelravo_SMS_InsertOperationCompleted
            End If
            ' The userState given here comes back in Telravo_SMS_InsertCompleted. It lets a caller
            ' that queues several messages match each reply to its message.
            Me.InvokeAsync("Telravo_SMS_Insert", New Object() {OIB, SMS_password, LICENCE, SMS_Number, SMS_MESSAGE, OBJECT_ID, ID_INTERNAL_ID, SMS_ID_U, PP_OZNAKA, sSubject}, Me.Telravo_SMS_InsertOperationCompleted, userState)
        End Sub
        
        Private Sub OnTelravo_SMS_InsertOperationCompleted(ByVal arg As Object)
            If (Not (Me.Telravo_SMS_InsertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Telravo_SMS_InsertCompleted(Me, New Telravo_SMS_InsertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://telravo.example/TELRAVO/TelravoLic/Telravo_SMS_SEND_CONFIRMATION", RequestNamespace:="http://telravo.example/TELRAVO/TelravoLic", ResponseNamespace:="http://telravo.example/TELRAVO/TelravoLic", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Telravo_SMS_SEND_CONFIRMATION(ByVal OIB As String, ByVal SMS_password As String, ByVal SMS_ID_U As String) As Struct_Result
            ' SMS_ID_U is the same value passed to Telravo_SMS_Insert. It is the only key that
            ' ties a confirmation to a queued message.
            Dim results() As Object = Me.Invoke("Telravo_SMS_SEND_CONFIRMATION", New Object() {OIB, SMS_password, SMS_ID_U})
            ' The reply is the same Struct_Result type that Telravo_SMS_Insert returns.
            Return CType(results(0),Struct_Result)
        End Function
        
        Public Overloads Sub Telravo_SMS_SEND_CONFIRMATIONAsync(ByVal OIB As String, ByVal SMS_password As String, ByVal SMS_ID_U As String)
            Me.Telravo_SMS_SEND_CONFIRMATIONAsync(OIB, SMS_password, SMS_ID_U, Nothing)
        End Sub
        
        Public Overloads Sub Telravo_SMS_SEND_CONFIRMATIONAsync(ByVal OIB As String, ByVal SMS_password As String, ByVal SMS_ID_U As String, ByVal userState As Object)
            If (Me.Telravo_SMS_SEND_CONFIRMATIONOperationCompleted Is Nothing) Then
                Me.Telravo_SMS_SEND_CONFIRMATIONOperationCompleted = AddressOf Me.OnTelravo_SMS_SEND_CONFIRMATIONOperationCompleted
            End If
            ' Uses its own callback field, so a confirmation reply is raised only on
            ' Telravo_SMS_SEND_CONFIRMATIONCompleted and never on the cancel event.
            Me.InvokeAsync("Telravo_SMS_SEND_CONFIRMATION", New Object() {OIB, SMS_password, SMS_ID_U}, Me.Telravo_SMS_SEND_CONFIRMATIONOperationCompleted, userState)
        End Sub
        
        Private Sub OnTelravo_SMS_SEND_CONFIRMATIONOperationCompleted(ByVal arg As Object)
            If (Not (Me.Telravo_SMS_SEND_CONFIRMATIONCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Telravo_SMS_SEND_CONFIRMATIONCompleted(Me, New Telravo_SMS_SEND_CONFIRMATIONCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://telravo.example/TELRAVO/TelravoLic/Telravo_SMS_CANCEL", RequestNamespace:="http://telravo.example/TELRAVO/TelravoLic", ResponseNamespace:="http://telravo.example/TELRAVO/TelravoLic", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Telravo_SMS_CANCEL(ByVal OIB As String, ByVal SMS_password As String, ByVal SMS_ID_U As String) As Struct_Result
            ' Uses the same three parameters as Telravo_SMS_SEND_CONFIRMATION, so the two calls
            ' are told apart only by the method name.
            Dim results() As Object = Me.Invoke("Telravo_SMS_CANCEL", New Object() {OIB, SMS_password, SMS_ID_U})
            Return CType(results(0),Struct_Result)
        End Function
        
        Public Overloads Sub Telravo_SMS_CANCELAsync(ByVal OIB As String, ByVal SMS_password As String, ByVal SMS_ID_U As String)
            Me.Telravo_SMS_CANCELAsync(OIB, SMS_password, SMS_ID_U, Nothing)
        End Sub
        
        Public Overloads Sub Telravo_SMS_CANCELAsync(ByVal OIB As String, ByVal SMS_password As String, ByVal SMS_ID_U As String, ByVal userState As Object)
            If (Me.Telravo_SMS_CANCELOperationCompleted Is Nothing) Then
                Me.Telravo_SMS_CANCELOperationCompleted = AddressOf Me.OnTelravo_SMS_CANCELOperationCompleted
            End If
            ' Pass the same userState to CancelAsync to abandon this request before the reply
            ' arrives. That cancels only the local wait for the reply; the shown code says nothing
            ' of what the server does with it.
            Me.InvokeAsync("Telravo_SMS_CANCEL", New Object() {OIB, SMS_password, SMS_ID_U}, Me.Telravo_SMS_CANCELOperationCompleted, userState)
        End Sub
        
        Private Sub OnTelravo_SMS_CANCELOperationCompleted(ByVal arg As Object)
            If (Not (Me.Telravo_SMS_CANCELCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Telravo_SMS_CANCELCompleted(Me, New Telravo_SMS_CANCELCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://telravo.example/TELRAVO/TelravoLic/Telravo_SMS_GET_UNSENDED_SMS", RequestNamespace:="http://telravo.example/TELRAVO/TelravoLic", ResponseNamespace:="http://telravo.example/TELRAVO/TelravoLic", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Telravo_SMS_GET_UNSENDED_SMS(ByVal OIB As String, ByVal SMS_password As String) As Struct_Result
            ' Sends only OIB and SMS_password; the whole reply is a single Struct_Result.
            Dim results() As Object = Me.Invoke("Telravo_SMS_GET_UNSENDED_SMS", New Object() {OIB, SMS_password})
            Return CType(results(0),Struct_Result)
        End Function
        
        Public Overloads Sub Telravo_SMS_GET_UNSENDED_SMSAsync(ByVal OIB As String, ByVal SMS_password As String)
            Me.Telravo_SMS_GET_UNSENDED_SMSAsync(OIB, SMS_password, Nothing)
        End Sub
        
        Public Overloads Sub Telravo_SMS_GET_UNSENDED_SMSAsync(ByVal OIB As String, ByVal SMS_password As String, ByVal userState As Object)
            If (Me.Telravo_SMS_GET_UNSENDED_SMSOperationCompleted Is Nothing) Then
                Me.Telravo_SMS_GET_UNSENDED_SMSOperationCompleted = AddressOf Me.OnTelravo_SMS_GET_UNSENDED_SMSOperationCompleted
            End If
            ' The callback for this operation is kept separate from the one used by the V2
            ' variant.
            Me.InvokeAsync("Telravo_SMS_GET_UNSENDED_SMS", New Object() {OIB, SMS_password}, Me.Telravo_SMS_GET_UNSENDED_SMSOperationCompleted, userState)
        End Sub
        
        Private Sub OnTelravo_SMS_GET_UNSENDED_SMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.Telravo_SMS_GET_UNSENDED_SMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Telravo_SMS_GET_UNSENDED_SMSCompleted(Me, New Telravo_SMS_GET_UNSENDED_SMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://telravo.example/TELRAVO/TelravoLic/Telravo_SMS_GET_UNSENDED_SMS_V2", RequestNamespace:="http://telravo.example/TELRAVO/TelravoLic", ResponseNamespace:="http://telravo.example/TELRAVO/TelravoLic", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Telravo_SMS_GET_UNSENDED_SMS_V2(ByVal OIB As String, ByVal SMS_password As String, ByVal PP As String) As Struct_Result
            ' Same as Telravo_SMS_GET_UNSENDED_SMS with PP added. Both return Struct_Result.
            Dim results() As Object = Me.Invoke("Telravo_SMS_GET_UNSENDED_SMS_V2", New Object() {OIB, SMS_password, PP})
            ' The cast is to Struct_Result, the same type returned by the version without PP.
            Return CType(results(0),Struct_Result)
        End Function
        
        Public Overloads Sub Telravo_SMS_GET_UNSENDED_SMS_V2Async(ByVal OIB As String, ByVal SMS_password As String, ByVal PP As String)
            Me.Telravo_SMS_GET_UNSENDED_SMS_V2Async(OIB, SMS_password, PP, Nothing)
        End Sub
        
        Public Overloads Sub Telravo_SMS_GET_UNSENDED_SMS_V2Async(ByVal OIB As String, ByVal SMS_password As String, ByVal PP As String, ByVal userState As Object)
            If (Me.Telravo_SMS_GET_UNSENDED_SMS_V2OperationCompleted Is Nothing) Then
                Me.Telravo_SMS_GET_UNSENDED_SMS_V2OperationCompleted = AddressOf Me.OnTelravo_SMS_GET_UNSENDED_SMS_V2OperationCompleted
            End If
            ' PP is the third element, after OIB and SMS_password, in the same order as the
            ' synchronous V2 call.
            Me.InvokeAsync("Telravo_SMS_GET_UNSENDED_SMS_V2", New Object() {OIB, SMS_password, PP}, Me.Telravo_SMS_GET_UNSENDED_SMS_V2OperationCompleted, userState)
        End Sub
        
        Private Sub OnTelravo_SMS_GET_UNSENDED_SMS_V2OperationCompleted(ByVal arg As Object)
            If (Not (Me.Telravo_SMS_GET_UNSENDED_SMS_V2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the V2 event with its own event arguments type. Subscribers to the
                ' version without PP do not see these replies.
                RaiseEvent Telravo_SMS_GET_UNSENDED_SMS_V2Completed(Me, New Telravo_SMS_GET_UNSENDED_SMS_V2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base method and forwards to it, which makes cancellation callable from
        ''' outside the class. The userState must be the same object that was passed to one of the
        ''' Async overloads.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL names a local service: the host must be localhost, compared
        ''' ignoring case, and the port must be at least 1024. Nothing returns False before any Uri
        ''' is built. A string that is not an absolute URI makes the Uri constructor throw
        ''' UriFormatException, which reaches whoever set Url or built the instance.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the explicit port or the scheme's default. Localhost with port 8080 gives
            ' True. Plain http to localhost uses port 80 and gives False. A loopback IP address on
            ' any port also gives False, because only the host name text is compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
