' Builds the XML body of an echo request. GetXML wraps EchoMessage in a tns:EchoRequest element in
' the f73 types namespace and loads the result into a new XmlDocument. The other XmlDocument
' fields only provide slots for the signed, SOAP-wrapped and response versions; nothing in this
' class fills them.
Imports System.Xml
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.Xml
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography

Public Class cls_fis_ws_echo

    ' Sadržaj EchoRequesta
    Public EchoMessage As String
    ' Xml echo zahtjeva
    Public XML_zahtjev As XmlDocument

    ' Potpisani xml echo zahtjev
    Public XML_zahtjev_potpisani As XmlDocument

    ' Potpisani xml sa dodanim soap envelopeom
    Public XML_zahtjev_with_SOAP As XmlDocument

    ' Xml odgovora na zahtjev
    Public XML_result As XmlDocument

    Sub New()

    End Sub

    Public Function GetXML() As XmlDocument
        Try
            Dim xmlZahtjev As New XmlDocument()
            Dim soapEnvelope As String =
                     ""
            soapEnvelope &= "<tns:EchoRequest xmlns:tns=""http://www.apis-it.hr/fin/2012/types/f73"" "
            soapEnvelope &= "xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" "
            soapEnvelope &= "xsi:schemaLocation=""http://www.apis-it.hr/fin/2012/types/f73 FiskalizacijaSchema.xsd""> "
            ' EchoMessage is inserted as raw markup, without escaping, so a "<" or "&" in it
            ' changes the structure or makes LoadXml throw.
            soapEnvelope &= EchoMessage
            soapEnvelope &= "</tns:EchoRequest>"

            xmlZahtjev.LoadXml(soapEnvelope)
            ' xmlzahtev uèitali
            Return xmlZahtjev

        Catch ex As Exception
            ' The message of the original exception is kept in the text of the new one.
            Throw New Exception("Greška GetXML!  Greška: " & ex.Message)
        End Try


    End Function

End Class
