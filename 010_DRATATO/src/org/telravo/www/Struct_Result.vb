' Defines the XML answer types of the licence web service and the event-handler delegates of its
' asynchronous calls. Both answer classes carry only INFO_VALID, an integer code that the callers
' read. The XmlType namespace puts the classes in the service's XML namespace, which lets the
' serializer match the response elements. Each delegate takes the CompletedEventArgs class named
' after the same operation.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace org.telravo.www

    ''' <summary>
    ''' Answer of the licence and SMS calls. INFO_VALID carries the service's code (1 unknown user,
    ''' 2 other error, 777 success, as the callers read it).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://telravo.example/TELRAVO/TelravoLic")>
    Partial Public Class Struct_Result
        ''' <summary>
        ''' mod_lic_CheckLicence treats only 777 (LIC_SERVICE_OK) as a valid licence. Any other
        ''' code, or no answer object at all, leaves every flag of G_LicenceStruct False.
        ''' </summary>
        Public Property INFO_VALID As Integer
    End Class

    ''' <summary>
    ''' Answer of Telravo_Licence_LOG2/3/4.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://telravo.example/TELRAVO/TelravoLic")>
    Partial Public Class Struct_Result_2
        ''' <summary>
        ''' This class is a separate type from the Struct_Result_2 of the usage-report client,
        ''' although the names are the same. Its XmlType namespace ties it to this service's
        ''' responses.
        ''' </summary>
        Public Property INFO_VALID As Integer
    End Class

    ''' <summary>
    ''' There are eleven handlers: four for the licence log versions, one each for login and licence
    ''' insert, and five for the SMS operations.
    ''' </summary>
    Public Delegate Sub Telravo_Licence_LOGCompletedEventHandler(ByVal sender As Object, ByVal e As Telravo_Licence_LOGCompletedEventArgs)
    Public Delegate Sub Telravo_Licence_LOG2CompletedEventHandler(ByVal sender As Object, ByVal e As Telravo_Licence_LOG2CompletedEventArgs)
    Public Delegate Sub Telravo_Licence_LOG3CompletedEventHandler(ByVal sender As Object, ByVal e As Telravo_Licence_LOG3CompletedEventArgs)
    Public Delegate Sub Telravo_Licence_LOG4CompletedEventHandler(ByVal sender As Object, ByVal e As Telravo_Licence_LOG4CompletedEventArgs)
    Public Delegate Sub Telravo_UserLoginCompletedEventHandler(ByVal sender As Object, ByVal e As Telravo_UserLoginCompletedEventArgs)
    Public Delegate Sub Telravo_LicenceInsertCompletedEventHandler(ByVal sender As Object, ByVal e As Telravo_LicenceInsertCompletedEventArgs)
    Public Delegate Sub Telravo_SMS_InsertCompletedEventHandler(ByVal sender As Object, ByVal e As Telravo_SMS_InsertCompletedEventArgs)
    Public Delegate Sub Telravo_SMS_SEND_CONFIRMATIONCompletedEventHandler(ByVal sender As Object, ByVal e As Telravo_SMS_SEND_CONFIRMATIONCompletedEventArgs)
    Public Delegate Sub Telravo_SMS_CANCELCompletedEventHandler(ByVal sender As Object, ByVal e As Telravo_SMS_CANCELCompletedEventArgs)
    Public Delegate Sub Telravo_SMS_GET_UNSENDED_SMSCompletedEventHandler(ByVal sender As Object, ByVal e As Telravo_SMS_GET_UNSENDED_SMSCompletedEventArgs)
    Public Delegate Sub Telravo_SMS_GET_UNSENDED_SMS_V2CompletedEventHandler(ByVal sender As Object, ByVal e As Telravo_SMS_GET_UNSENDED_SMS_V2CompletedEventArgs)

End Namespace
