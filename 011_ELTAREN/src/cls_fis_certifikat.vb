Imports System.Xml
Imports System.IO
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.Xml
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Text
Imports DRATATO


Public Class cls_fis_certifikat

    Public v_certificate As System.Security.Cryptography.X509Certificates.X509Certificate2
    Public v_private_key As String
    Public v_ERROR_Msg As String
    ''' <summary>
    ''' Created once per instance and reused by GetRandomHexSign, so the demo code draws all 32 of
    ''' its characters from this one generator.
    ''' </summary>
    Dim RandomClass As New Random

    Sub New(ByVal inCertificate As System.Security.Cryptography.X509Certificates.X509Certificate2, ByVal inPrivateKey As String)
        Try
            v_certificate = inCertificate
            v_private_key = inPrivateKey
            v_ERROR_Msg = ""
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    Public Function PotpisiXmlDokument(dokument As XmlDocument, inID As String) As XmlDocument
        Try
            ' The certificate's private key is used as an RSACryptoServiceProvider. A certificate
            ' without an accessible private key makes this method fail, and the caller receives
            ' that failure wrapped in a new exception.
            Dim MyPK As RSACryptoServiceProvider = v_certificate.PrivateKey

            Dim doc As SignedXml
            doc = New SignedXml(dokument)
            doc.SigningKey = MyPK

            ' Identificator metode signature 
            doc.SignedInfo.CanonicalizationMethod = "http://www.w3.org/2001/10/xml-exc-c14n#"

            ' Dodavanje certifikata
            Dim keyInfo As New KeyInfo()
            Dim KeyInfoX509Data As New KeyInfoX509Data()
            KeyInfoX509Data.AddCertificate(v_certificate)
            ' KeyInfo carries the full certificate together with its issuer name and serial
            ' number.
            KeyInfoX509Data.AddIssuerSerial(v_certificate.Issuer, v_certificate.GetSerialNumberString)
            keyInfo.AddClause(KeyInfoX509Data)
            doc.KeyInfo = keyInfo

            ' Indetifikator URI = "#id" 
            Dim reference As New Reference("")
            ' Dodavanje transformacija
            reference.AddTransform(New XmlDsigEnvelopedSignatureTransform(False))
            ' The enveloped transform removes the Signature element before hashing, so appending
            ' the signature to the same document afterwards does not change the digest. Exclusive
            ' canonicalization then fixes the exact form that is hashed.
            reference.AddTransform(New XmlDsigExcC14NTransform(False))
            ' Points the reference at the element whose Id is "IK" followed by inID; for example,
            ' inID "42" gives "#IK42". The document needs an element with that Id, or
            ' ComputeSignature throws.
            reference.Uri = "#IK" & inID
            ' Dodavanje reference
            doc.AddReference(reference)

            ' Signature
            doc.ComputeSignature()

            ' Dohvaæanje xml-a
            Dim xmlDigitalSignature As XmlElement = doc.GetXml()

            ' Dodavanje signature-a
            dokument.DocumentElement.AppendChild(xmlDigitalSignature)

            ' The caller's document is changed in place: the Signature element becomes the last
            ' child of the root, and the same instance is returned.
            Return dokument
        Catch ex As Exception
            Throw New Exception("Greška kod potpisivanja XML dokumenta: " & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Only one branch is compiled. With TEST_DEMO = 1 the receipt data is ignored and a random
    ''' code is returned.
    ''' </summary>
    Public Function Dohvati_ZASTITNI_KOD(v_oib As String, v_vrijeme_racuna As Date, BrojOznakaRacuna As String, OznakaPoslovnogProstora As String, OznakaNaplatnogUredaja As String, UkupanIznosRacuna As Double) As String
        Try
#If TEST_DEMO = 1 Then
            Return Izracun_ZASTITNI_KOD_DEMO()
#Else
            Return Izracun_ZASTITNI_KOD(v_oib, v_vrijeme_racuna, BrojOznakaRacuna, OznakaPoslovnogProstora, OznakaNaplatnogUredaja, UkupanIznosRacuna)
#End If

        Catch ex As Exception
            Throw New Exception("Greška kod dohvaćanja zaštitnog koda! " & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Any failure inside, including a failed signature, is caught and returned as an empty string,
    ''' so callers on this path get "" rather than an exception.
    ''' </summary>
    Private Function Izracun_ZASTITNI_KOD(v_oib As String, v_vrijeme_racuna As Date, BrojOznakaRacuna As String, OznakaPoslovnogProstora As String, OznakaNaplatnogUredaja As String, UkupanIznosRacuna As Double) As String
        Try
            Dim Text As String = ""
            ' The fields are joined with no separators in this fixed order; changing the order or
            ' any format gives a different code.
            Text &= v_oib
            ' Gives, e.g., "05.03.2013 14:07:09", with a 24-hour clock.
            Text &= v_vrijeme_racuna.ToString("dd.MM.yyyy HH:mm:ss")
            Text &= BrojOznakaRacuna
            Text &= OznakaPoslovnogProstora
            Text &= OznakaNaplatnogUredaja
            Text &= Get_String_Double_WebService(UkupanIznosRacuna)
            ' RSA signing with PKCS#1 v1.5 padding is deterministic, so the same inputs and key
            ' always give the same signature and therefore the same code.
            Dim PotpisaniTekst As Byte() = PotpisiTekst(Text)
            ' MD5 of the signature is 16 bytes, which ComputeHash turns into 32 lowercase hex
            ' characters.
            Dim ZastitniKod As String = ComputeHash(PotpisaniTekst)
            Return ZastitniKod
        Catch
            Return ""
        End Try
    End Function

    Private Function Izracun_ZASTITNI_KOD_DEMO() As String
        Try
            Dim Output As String = ""

            ' The 32 characters match the length of the hex output from ComputeHash.
            For i = 0 To 31
                Output &= GetRandomHexSign()
            Next
            Return Output
        Catch
            Return ""
        End Try
    End Function
    'Metoda koja vraæa potpisani tekst
    Private Function PotpisiTekst(tekst As String) As Byte()
        Try
            Dim SignedText As Byte() = Nothing
            Dim MyPK As RSACryptoServiceProvider = v_certificate.PrivateKey
            Dim TextBytes As Byte() =
        System.Text.Encoding.UTF8.GetBytes(tekst)

            ' Uses SHA-1 as the digest. The signature length equals the RSA key size in bytes; for
            ' example, a 2048-bit key gives 256 bytes.
            SignedText = MyPK.SignData(TextBytes, New SHA1CryptoServiceProvider())

            Return SignedText
        Catch ex As Exception
            Throw New Exception("Greška kod potpisivanja teksta!  Greška: " & ex.Message)
        End Try
    End Function
    'Computes an MD5 hash of the given bytes and returns it as a hexadecimal string
    Private Function ComputeHash(objectAsBytes As Byte()) As String
        Try
            Dim MD5 As MD5 = System.Security.Cryptography.MD5.Create()
            Dim HashBytes As Byte() = MD5.ComputeHash(objectAsBytes)

            'Convert encoded bytes back to a 'readable' string
            Dim sb As New StringBuilder()
            Dim i As Integer
            For i = 0 To HashBytes.Length - 1
                ' Each byte becomes two lowercase hex digits; for example, 10 becomes "0a" and 255
                ' becomes "ff".
                sb.Append(HashBytes(i).ToString("x2"))
            Next i
            Return sb.ToString()
        Catch ex As Exception
            Throw New Exception("Greška kod konverzije zaštitnog koda!  Greška: " & ex.Message)
        End Try

    End Function
    Private Function GetRandomHexSign() As String
        ' Next(0, 17) returns 0 to 16. Values 1 to 16 map in order to "0" through "f", and 0 falls
        ' to Case Else, which also returns "5".
        Select Case RandomClass.Next(0, 17)
            Case 1
                Return "0"
            Case 2
                Return "1"
            Case 3
                Return "2"
            Case 4
                Return "3"
            Case 5
                Return "4"
            Case 6
                Return "5"
            Case 7
                Return "6"
            Case 8
                Return "7"
            Case 9
                Return "8"
            Case 10
                Return "9"
            Case 11
                Return "a"
            Case 12
                Return "b"
            Case 13
                Return "c"
            Case 14
                Return "d"
            Case 15
                Return "e"
            Case 16
                Return "f"
            Case Else
                Return "5"
        End Select
    End Function
End Class
