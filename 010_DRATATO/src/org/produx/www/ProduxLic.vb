Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace org.produx.www

    ''' <summary>
    ''' SOAP client of the usage-report service (document/literal, wrapped). Only the call the
    ''' code makes, mod_Functions.LicenceReportLog. The address comes from My.Settings.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Web.Services.WebServiceBindingAttribute(Name:="ProduxLicSoap", [Namespace]:="http://produx.example/PRODUX/ProduxLic")>
    Public Class ProduxLic
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Public Sub New()
            MyBase.New()
            Me.Url = My.MySettings.Default.DRATATO_org_produx_www_ProduxLic
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://produx.example/PRODUX/ProduxLic/Produx_Licence_LOG4", RequestNamespace:="http://produx.example/PRODUX/ProduxLic", ResponseNamespace:="http://produx.example/PRODUX/ProduxLic", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function Produx_Licence_LOG4(ByVal sLicence As String, ByVal sCompany As String, ByVal sOIB As String, ByVal sUser As String, ByVal sVersion As String, ByVal inDate As Date, ByVal dbName As String, ByVal SYS_DATE_BACKUP_FOOL As Date, ByVal SYS_DATE_BACKUP_DIFF As Date, ByVal SYS_DATE_BACKUP_NETWORK As Date, ByVal sNetworkPath As String, ByVal WIN_USER As String, ByVal IS_ARHIVED As Boolean) As Struct_Result_2
            Dim results() As Object = Me.Invoke("Produx_Licence_LOG4", New Object() {sLicence, sCompany, sOIB, sUser, sVersion, inDate, dbName, SYS_DATE_BACKUP_FOOL, SYS_DATE_BACKUP_DIFF, SYS_DATE_BACKUP_NETWORK, sNetworkPath, WIN_USER, IS_ARHIVED})
            Return CType(results(0), Struct_Result_2)
        End Function
    End Class

    ''' <summary>
    ''' Answer of Produx_Licence_LOG4: INFO_VALID holds the service-settings code the caller
    ''' stores in G_Postavke_LOCAL.SER_SET (first six digits) and the maintenance digit (seventh).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://produx.example/PRODUX/ProduxLic")>
    Public Class Struct_Result_2
        Public Property INFO_VALID As Integer
    End Class

End Namespace
