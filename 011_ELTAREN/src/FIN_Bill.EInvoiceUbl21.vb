' Builds a UBL 2.1 invoice as an XmlDocument for the current bill. It appends markup to one
' StringBuilder in document order and parses the whole string only at the end with LoadXml. It
' resolves the customer first, from the bill's company (or that company's head company) or from
' its contact, and stops if the OIB or email is missing. The header, attachments, supplier party
' and customer party come next, then document-level charges, the tax total with subtotals taken
' from PDV_DTable, and the monetary totals, which fold in the rows of dtAVANSI. Last come the
' invoice lines: one per article row, or a single line for bill types 2 and 5. Every failure is
' logged through WriteTxt_eRN and rethrown as a new Exception, including malformed markup rejected
' by LoadXml.
Imports System.Xml
Imports DRATATO

Partial Public Class FIN_Bill

#Region "eRacun"

    ''' <summary>
    ''' Takes no arguments and reads only the bill's own fields and tables plus G_Postavke_DB, so
    ''' the bill must be fully loaded before the call. The caller gets back either a parsed
    ''' XmlDocument or an Exception whose message starts with the GetXML prefix set in the Catch
    ''' block.
    ''' </summary>
    Public Function GetXML_e_RACUN_UBL_2_1() As XmlDocument
        ' Set only in the Catch block, where it holds the full exception text that is written to
        ' the log.
        Dim Greska As String = ""
        ' All markup goes into this one buffer. Nothing reorders it later, so every element must
        ' be appended in the order the schema expects. Well-formedness is checked only when
        ' LoadXml runs at the end.
        Dim str As New System.Text.StringBuilder


        Try


            ' Loaded from COMPANY_ID before the value is tested. When COMPANY_ID is not positive,
            ' this object is never read again.
            Dim Company As New BASE_Company(COMPANY_ID, "")
            ' Stays Nothing unless the loaded company has a head company. In that case it keeps
            ' the originally loaded company, while Company is replaced by the head company.
            Dim companyReprezentant As BASE_Company = Nothing

            ' These working values all start empty. A bill with neither a company nor a contact
            ' therefore reaches the OIB check with an empty OIB and fails there.
            Dim OIB As String = "" 'Radna
            Dim CompanyName As String = "" 'Radna varijabla XML-a
            Dim CompanyAdressStret As String = "" 'Radna varijabla XML-a
            Dim CompanyAddressPostalCode As String = "" 'Radna varijabla XML-a
            Dim CompanyAddressCity As String = "" 'Radna varijabla XML-a
            Dim CompanyCountrySifra As String = "" 'Radna varijabla XML-a
            Dim CompanyEMail As String = "" 'Radna varijabla XML-a
            Dim CompanyContactName As String = "" 'Radna varijabla XML-a
            Dim CompanySifraPoslovneJedinice As String = ""

            Dim SupplierCountryIsoCode As String = G_Postavke_DB.COMPANY.ADDRES_COUNTRY_SIFRA 'u bazi nema podatka ILI hrvatska

            ' An empty supplier country falls back to "HR". That value feeds both the supplier
            ' Country element and the prefix of the supplier VAT number.
            If SupplierCountryIsoCode = "" Then
                SupplierCountryIsoCode = "HR"
            End If


            ' A positive COMPANY_ID takes precedence. The contact branch below runs only when
            ' there is no company.
            If COMPANY_ID > 0 Then
                ' Example: bill company 12 has HEAD_COMPANY_ID 3. The OIB, name, address and
                ' country are taken from company 3, but the business unit code and email still
                ' come from company 12.
                If Company.HEAD_COMPANY_ID > 0 Then
                    companyReprezentant = Company
                    Company = New BASE_Company(Company.HEAD_COMPANY_ID, "")
                End If

                OIB = Company.OIB
                CompanyName = Company.CompanyName
                CompanyAdressStret = Company.ADDRES_STREET
                CompanyAddressPostalCode = Company.ADDRES_POSTALCODE
                CompanyAddressCity = Company.ADDRESS_CITY
                CompanyCountrySifra = Company.ADDRES_COUNTRY_SIFRA
                ' The business unit code and email always come from the company named on the bill
                ' itself, whether or not it has a head company.
                If companyReprezentant Is Nothing Then
                    CompanySifraPoslovneJedinice = Company.SIFRA_POSLOVNE_JEDINICE
                    CompanyEMail = Company.EMAIL

                Else
                    CompanySifraPoslovneJedinice = companyReprezentant.SIFRA_POSLOVNE_JEDINICE
                    CompanyEMail = companyReprezentant.EMAIL
                End If


            Else
                ' Compares CONTACT_ID with Nothing, the default value of its type (0 for a
                ' number). So the contact is used only when one is set.
                If CONTACT_ID <> Nothing Then
                    Dim contact1 As New BASE_Contact(CONTACT_ID)
                    OIB = contact1.OIB
                    ' The name is first name, a space, then family name, trimmed. If the first
                    ' name is empty, the leading space is trimmed away.
                    CompanyName = (contact1.FIRST_NAME + " " + contact1.FamilyName).Trim
                    CompanyAdressStret = contact1.Street
                    CompanyAddressPostalCode = contact1.ZIP
                    CompanyAddressCity = contact1.Town
                    CompanyCountrySifra = contact1.COUNTRY_SIFRA
                    CompanyEMail = contact1.Email
                    ' For a contact-only customer the contact name equals the party name, so the
                    ' Contact/Name element repeats it.
                    CompanyContactName = (contact1.FIRST_NAME + " " + contact1.FamilyName).Trim
                End If
            End If


            ' An empty customer country defaults to "HR". This value is written into the Country
            ' element and also prefixes the customer's CompanyID in the tax scheme.
            If CompanyCountrySifra = "" Then
                CompanyCountrySifra = "HR"
            End If


            ' When both a company and a contact are set, the contact's name replaces the
            ' company's, and so does the contact's email when it is not empty.
            If COMPANY_ID > 0 And CONTACT_ID <> Nothing Then
                ' The contact is loaded again here because contact1 exists only in the branch
                ' taken when there is no company, so it was never created in this case.
                Dim contact2 As New BASE_Contact(CONTACT_ID)
                If contact2.Email <> "" Then CompanyEMail = contact2.Email
                CompanyContactName = (contact2.FIRST_NAME + " " + contact2.FamilyName).Trim
            End If

            ' Trim makes a whitespace-only OIB count as missing. The Catch block logs this and
            ' rethrows it wrapped, so no markup is produced.
            If OIB.Trim = "" Then
                Throw New Exception("Greška GetXML_e_RACUN!  Nije dozvoljeno slanje eračuna partnerima bez definiranog OIB-a!!!")
            End If

            ' This check runs after the contact override, so a non-empty contact email satisfies
            ' it even when the company has none.
            If CompanyEMail = "" Then
                Throw New Exception("Nije postavljen eMail ni firme i kontakta!")
            End If

            ' The name and street go through RemoveIllegalXMLCharacters. The city is passed
            ' through SecurityElement.Escape, which replaces &, <, >, and both quote characters
            ' with entities. Each is done once here, before the values are reused in several
            ' elements below.
            CompanyName = RemoveIllegalXMLCharacters(CompanyName)
            CompanyAdressStret = RemoveIllegalXMLCharacters(CompanyAdressStret)
            CompanyAddressCity = System.Security.SecurityElement.Escape(CompanyAddressCity)

            ' Stays empty until LoadXml fills it from the finished string.
            Dim ublInvoice As New XmlDocument
            ' Chr(34) is the double quote character. The declaration is part of the string that
            ' LoadXml parses.
            str.Append("<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "UTF-8" & Chr(34) & "?>")
            ' The namespaces are declared once on the root element. Every cbc, cac, ext, sac and
            ' sig prefix used below depends on these declarations.
            str.Append("<Invoice xmlns:sig=" & Chr(34) & "urn:oasis:names:specification:ubl:schema:xsd:CommonSignatureComponents-2" & Chr(34) & " xmlns:sac=" & Chr(34) &
                       "urn:oasis:names:specification:ubl:schema:xsd:SignatureAggregateComponents-2" & Chr(34) & " xmlns:ext=" & Chr(34) &
                       "urn:oasis:names:specification:ubl:schema:xsd:CommonExtensionComponents-2" & Chr(34) & " xmlns:cbc=" & Chr(34) &
                       "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2" & Chr(34) & " xmlns:cac=" & Chr(34) &
                       "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2" & Chr(34) & " xmlns=" & Chr(34) &
                       "urn:oasis:names:specification:ubl:schema:xsd:Invoice-2" & Chr(34) & ">")

            'HEADER
            str.Append("<cbc:CustomizationID>urn:cen.eu:en16931:2017</cbc:CustomizationID>")
            ' Fixed values, written the same way for every bill.
            str.Append("<cbc:ProfileID>P1</cbc:ProfileID>")
            ' BROJRACUNA also serves as the ID of the PDF attachment, the PDF file name and part
            ' of the payment instruction note, so all four always match.
            str.Append("<cbc:ID>" + BROJRACUNA.ToString + "</cbc:ID>")
            ' Dates are written as yyyy-MM-dd. The issue time in the second note comes from the
            ' same DATE_DOCUMENT, so that value needs its time part set.
            str.Append("<cbc:IssueDate>" + Format(DATE_DOCUMENT, "yyyy-MM-dd") + "</cbc:IssueDate>")
            str.Append("<cbc:DueDate>" + Format(DATE_VALUTA, "yyyy-MM-dd") + "</cbc:DueDate>")
            str.Append("<cbc:InvoiceTypeCode>380</cbc:InvoiceTypeCode>")
            ' These notes use a value#label form, where the label is fixed text after the hash
            ' sign.
            str.Append("<cbc:Note>" + USER_FACTURED_OZNAKA + "#Oznaka operatera</cbc:Note>")
            str.Append("<cbc:Note>" + Format(DATE_DOCUMENT, "HH:mm:ss") + "#Vrijeme izdavanja</cbc:Note>")

            ' The optional notes are written only when non-empty. The bill's own description comes
            ' before the global one from G_Postavke_DB.
            If DESCRIPTION <> "" Then
                str.Append("<cbc:Note>" + RemoveIllegalXMLCharacters(DESCRIPTION) + "</cbc:Note>")
            End If

            If G_Postavke_DB.BILL_DESCRIPTION <> "" Then

                str.Append("<cbc:Note>" + RemoveIllegalXMLCharacters(G_Postavke_DB.BILL_DESCRIPTION) + "</cbc:Note>")
            End If

            ' The tax point date and the actual delivery date further down both come from
            ' DATE_DELIVERED.
            str.Append("<cbc:TaxPointDate>" + Format(DATE_DELIVERED, "yyyy-MM-dd") + "</cbc:TaxPointDate>")
            ' One currency code, BASE_VALUTA_ISO, is used for the document, for tax, and for every
            ' currencyID attribute below, so all amounts are in that currency.
            str.Append("<cbc:DocumentCurrencyCode>" + G_Postavke_DB.BASE_VALUTA_ISO + "</cbc:DocumentCurrencyCode>")
            str.Append("<cbc:TaxCurrencyCode>" + G_Postavke_DB.BASE_VALUTA_ISO + "</cbc:TaxCurrencyCode>")

            ' The order number from BL_PARTNER_NARUDZBA_BR wins over SO_PARTNER_NARUDZBA_BR. At
            ' most one OrderReference is written, and none when both are empty.
            If BL_PARTNER_NARUDZBA_BR <> "" Then
                str.Append("<cac:OrderReference>")
                str.Append("   <cbc:ID>" + System.Security.SecurityElement.Escape(BL_PARTNER_NARUDZBA_BR) + "</cbc:ID>")
                str.Append("</cac:OrderReference>  ")
            ElseIf SO_PARTNER_NARUDZBA_BR <> "" Then
                str.Append("<cac:OrderReference>")
                str.Append("   <cbc:ID>" + System.Security.SecurityElement.Escape(SO_PARTNER_NARUDZBA_BR) + "</cbc:ID>")
                str.Append("</cac:OrderReference>  ")
            End If


            ' The bill's own PDF is always the first attachment. BILL_PDF_ConvertToBase64 runs
            ' inline, so any failure there aborts the whole build through the Catch block.
            str.Append("<cac:AdditionalDocumentReference>")
            str.Append(" <cbc:ID>" + BROJRACUNA + "</cbc:ID>")
            str.Append("<cbc:DocumentDescription>Račun</cbc:DocumentDescription>")
            str.Append(" <cac:Attachment> ")
            str.Append(" <cbc:EmbeddedDocumentBinaryObject mimeCode=" & Chr(34) & "application/pdf" & Chr(34) & " filename=" & Chr(34) & BROJRACUNA & ".pdf" & Chr(34) & ">" + BILL_PDF_ConvertToBase64())
            str.Append("</cbc:EmbeddedDocumentBinaryObject>")
            str.Append("</cac:Attachment> ")
            str.Append("</cac:AdditionalDocumentReference>")

            ' Extra attachments are added only when the table exists. An existing but empty table
            ' adds nothing.
            If Not m_ATTACHMENT_DATA Is Nothing Then
                For i As Integer = 0 To m_ATTACHMENT_DATA.Rows.Count - 1

                    str.Append("<cac:AdditionalDocumentReference>")
                    ' NAME is used three times: as the ID, as the description and as the file name
                    ' stem. For example, NAME "Offer" produces the file name "Offer.pdf".
                    str.Append(" <cbc:ID>" + m_ATTACHMENT_DATA.Rows(i)("NAME") + "</cbc:ID>")
                    str.Append("<cbc:DocumentDescription>" + m_ATTACHMENT_DATA.Rows(i)("NAME") + "</cbc:DocumentDescription>")
                    str.Append(" <cac:Attachment> ")
                    ' DATA is appended as element content exactly as stored. The mimeCode is fixed
                    ' to application/pdf whatever the row holds.
                    str.Append(" <cbc:EmbeddedDocumentBinaryObject mimeCode=" & Chr(34) & "application/pdf" & Chr(34) & " filename=" & Chr(34) & m_ATTACHMENT_DATA.Rows(i)("NAME") + ".pdf" & Chr(34) & ">" + m_ATTACHMENT_DATA.Rows(i)("DATA"))
                    str.Append("</cbc:EmbeddedDocumentBinaryObject>")
                    str.Append("</cac:Attachment> ")
                    str.Append("</cac:AdditionalDocumentReference>")
                Next
            End If

            'Supplier
            str.Append("<cac:AccountingSupplierParty>")
            str.Append(" <cac:Party>")
            ' The supplier party comes entirely from G_Postavke_DB.COMPANY, not from the company
            ' on the bill.
            str.Append("<cbc:EndpointID schemeID = ""9934"" >" + G_Postavke_DB.COMPANY.OIB + "</cbc:EndpointID>")
            str.Append("<cac:PartyIdentification>")
            ' The ID is the literal prefix "9934:" followed by the supplier OIB. For example, OIB
            ' 12345678901 gives 9934:12345678901.
            str.Append("<cbc:ID>9934:" + G_Postavke_DB.COMPANY.OIB + "</cbc:ID>") '<!-- Identifikator dobavljača PartyIdentification -->
            str.Append("</cac:PartyIdentification>")
            str.Append(" <cac:PartyName>")
            str.Append("   <cbc:Name>" + RemoveIllegalXMLCharacters(G_Postavke_DB.COMPANY.CompanyName) + "</cbc:Name>") '<!-- CompanyName -->
            str.Append(" </cac:PartyName>")
            str.Append(" <cac:PostalAddress>")
            str.Append("   <cbc:StreetName>" + G_Postavke_DB.COMPANY.ADDRES_STREET + "</cbc:StreetName>") '<!-- dobavljač AdressStreet -->
            str.Append("   <cbc:CityName>" + G_Postavke_DB.COMPANY.ADDRESS_CITY + "</cbc:CityName>") '<!--CompanyAdressCity -->
            str.Append("   <cbc:PostalZone>" + G_Postavke_DB.COMPANY.ADDRES_POSTALCODE + "</cbc:PostalZone>") '<!-- CompanyAdressPostalCode -->
            str.Append("   <cac:AddressLine>")
            ' The address line is composed as "street, postal code city". For example: "Main 1,
            ' 10000 City".
            str.Append("     <cbc:Line>" + G_Postavke_DB.COMPANY.ADDRES_STREET + ", " + G_Postavke_DB.COMPANY.ADDRES_POSTALCODE + " " + G_Postavke_DB.COMPANY.ADDRESS_CITY + "</cbc:Line>") '<!--CompanyAdress-->
            str.Append("   </cac:AddressLine>")
            str.Append("   <cac:Country>")
            str.Append(" <cbc:IdentificationCode>" + SupplierCountryIsoCode + "</cbc:IdentificationCode>")
            str.Append("   </cac:Country>")
            str.Append(" </cac:PostalAddress>")
            str.Append("<cac:PartyTaxScheme>")
            ' When FIN_IS_IN_PDV is true, the supplier CompanyID is the country code plus the OIB,
            ' for example HR12345678901. Otherwise it is the bare OIB.
            If G_Postavke_DB.FIN_IS_IN_PDV = True Then
                str.Append(" <cbc:CompanyID>" + SupplierCountryIsoCode + G_Postavke_DB.COMPANY.OIB + "</cbc:CompanyID> ") '<!-- Bitno da PDV broj ima prefix npr. DE,AT,LI,RS,... -->
            Else
                str.Append(" <cbc:CompanyID>" + G_Postavke_DB.COMPANY.OIB + "</cbc:CompanyID> ")
            End If

            str.Append(" <cac:TaxScheme> ")

            ' The same FIN_IS_IN_PDV flag picks the supplier tax scheme ID: VAT when true, FRE
            ' when false.
            If G_Postavke_DB.FIN_IS_IN_PDV = True Then
                str.Append(" <cbc:ID>VAT</cbc:ID> ")
            Else
                str.Append(" <cbc:ID>FRE</cbc:ID> ")
            End If

            str.Append("</cac:TaxScheme>")
            str.Append("</cac:PartyTaxScheme>")
            str.Append(" <cac:PartyLegalEntity>")
            str.Append("  <cbc:RegistrationName>" + RemoveIllegalXMLCharacters(G_Postavke_DB.COMPANY.CompanyName) + "</cbc:RegistrationName>") '<!-- CompanyName -->
            str.Append(" <cbc:CompanyID>" + G_Postavke_DB.COMPANY.OIB + "</cbc:CompanyID>") '<!-- oib -->
            ' The legal form text is COMPANY_DATA_B2 from G_Postavke_DB, cleaned the same way as
            ' the company name.
            str.Append("<cbc:CompanyLegalForm>" + RemoveIllegalXMLCharacters(G_Postavke_DB.COMPANY_DATA_B2) + "</cbc:CompanyLegalForm>") '<!-- CompanyDataB2-->
            str.Append(" </cac:PartyLegalEntity>")
            str.Append("<cac:Contact>")
            ' The supplier contact is the user who issued the bill, not the company itself.
            str.Append(" <cbc:Name>" + USER_FACTURED + "</cbc:Name>") '<!-- Contact Name -->
            str.Append("  <cbc:ElectronicMail>" + USER_FACTURED_MAIL + "</cbc:ElectronicMail>") '<!-- Contact Email -->
            str.Append("</cac:Contact>")
            str.Append("</cac:Party>")
            str.Append("</cac:AccountingSupplierParty>")

            'Customer
            str.Append("<cac:AccountingCustomerParty>")
            str.Append(" <cac:Party>")
            ' The customer endpoint uses the OIB resolved above. This is the head company's OIB
            ' when the bill company has one.
            str.Append("<cbc:EndpointID schemeID = ""9934"" >" + OIB + "</cbc:EndpointID>") 'Identifikator EndpointID
            ' With a business unit code, the ID gets a suffix. For example, OIB 12345678901 and
            ' code 7 give 9934:12345678901::HR99:7. Without a code, only the plain 9934 form is
            ' written.
            If CompanySifraPoslovneJedinice = "" Then
                str.Append("<cac:PartyIdentification>")
                str.Append("<cbc:ID>9934:" + OIB + "</cbc:ID>") '<!-- Identifikator kupca PartyIdentification -->
                str.Append("</cac:PartyIdentification>")
            Else
                str.Append("<cac:PartyIdentification>")
                str.Append("<cbc:ID>9934:" + OIB + "::HR99:" + CompanySifraPoslovneJedinice + "</cbc:ID>") '<!-- Identifikator kupca PartyIdentification -->
                str.Append("</cac:PartyIdentification>")
            End If

            str.Append("  <cac:PartyName>")
            str.Append("       <cbc:Name>" + CompanyName + "</cbc:Name>") '<!--CompanyName-->
            str.Append("   </cac:PartyName>")
            str.Append("<cac:PostalAddress>")
            str.Append("   <cbc:StreetName>" + CompanyAdressStret + "</cbc:StreetName>") '<!--CompanyAdressStret -->
            str.Append("   <cbc:CityName>" + CompanyAddressCity + "</cbc:CityName>") '<!-- CompanyAdressCity -->
            str.Append("   <cbc:PostalZone>" + CompanyAddressPostalCode + "</cbc:PostalZone>") '<!--PostalCode-->
            str.Append("   <cac:AddressLine>")
            ' Uses the already escaped city, so the same text appears in both CityName and this
            ' line.
            str.Append("        <cbc:Line>" + CompanyAdressStret + ", " + CompanyAddressPostalCode + " " + CompanyAddressCity + "</cbc:Line>") '<!-- Company Adress-->
            str.Append("   </cac:AddressLine>")
            str.Append("   <cac:Country>")
            str.Append("   <cbc:IdentificationCode>" + CompanyCountrySifra + "</cbc:IdentificationCode>")
            str.Append("   </cac:Country>")
            str.Append("</cac:PostalAddress>")


            str.Append("<cac:PartyTaxScheme>")

            ' The customer CompanyID is always the country code plus the OIB, for example
            ' HR12345678901, whatever FIN_IS_IN_PDV is.
            str.Append(" <cbc:CompanyID>" + CompanyCountrySifra + OIB + "</cbc:CompanyID> ") '<!-- Drzava kod -->

            str.Append(" <cac:TaxScheme> ")

            If G_Postavke_DB.FIN_IS_IN_PDV = True Then

                str.Append(" <cbc:ID>VAT</cbc:ID> ")

            Else

                str.Append(" <cbc:ID>VAT</cbc:ID> ")

            End If
            str.Append("</cac:TaxScheme>")
            str.Append("</cac:PartyTaxScheme>")
            str.Append(" <cac:PartyLegalEntity>")
            ' The registration name repeats the party name, and the CompanyID below repeats the
            ' OIB.
            str.Append("      <cbc:RegistrationName>" + CompanyName + "</cbc:RegistrationName>") '<!-- CompanyName -->
            str.Append(" <cbc:CompanyID>" + OIB + "</cbc:CompanyID>") '<!--Također kupčev OIB -->
            str.Append("    </cac:PartyLegalEntity>")
            str.Append("  <cac:Contact>")
            ' For a company customer without a contact, CompanyContactName is still empty, so an
            ' empty Name element is written.
            str.Append(" <cbc:Name>" + CompanyContactName + "</cbc:Name>") '<!--CompanyContactName -->
            str.Append(" <cbc:ElectronicMail>" + CompanyEMail + "</cbc:ElectronicMail>") '<!--CompanyEMail -->
            str.Append("  </cac:Contact>") '<!-- kupčev kontakt -->
            str.Append("  </cac:Party>")
            str.Append("</cac:AccountingCustomerParty>")


            'Delivery
            str.Append("<cac:Delivery>")
            str.Append(" <cbc:ActualDeliveryDate>" + Format(DATE_DELIVERED, "yyyy-MM-dd") + "</cbc:ActualDeliveryDate>")
            str.Append("</cac:Delivery>")

            'Payment means
            str.Append("<cac:PaymentMeans>")
            ' The payment means code is a fixed literal, the same for every bill.
            str.Append(" <cbc:PaymentMeansCode>30</cbc:PaymentMeansCode>")
            str.Append(" <cbc:InstructionNote>Plaćanje po računu " + BROJRACUNA.ToString + "</cbc:InstructionNote>")
            ' The PaymentID is the literal "HR00 " followed by POZIV_NA_BROJ. For example, 123-45
            ' gives "HR00 123-45".
            str.Append("  <cbc:PaymentID>HR00 " + POZIV_NA_BROJ.ToString + "</cbc:PaymentID>") '<!-- Poziv na broj Dobavljača-->
            str.Append(" <cac:PayeeFinancialAccount>")
            str.Append("    <cbc:ID>" + G_Postavke_DB.COMPANY.ACCOUNT_NUMBER + "</cbc:ID>") '<!-- Dobavljačev račun IBAN -->
            str.Append("  </cac:PayeeFinancialAccount>")
            str.Append("</cac:PaymentMeans>")

            ' The advance totals start at zero and stay zero when dtAVANSI has no rows. They are
            ' read only in TaxTotal and LegalMonetaryTotal.
            Dim TotalBAVPrice As Double = 0.0
            Dim TotalBavPDV As Double = 0.0
            For i As Integer = 0 To dtAVANSI.Rows.Count - 1
                Dim BAVPrice As Double = mod_Global.GetValue(dtAVANSI.Rows(i), "BAV_PRICE")
                Dim BavPDV As Double = mod_Global.GetValue(dtAVANSI.Rows(i), "BAV_PDV")

                TotalBAVPrice += BAVPrice
                TotalBavPDV += BavPDV
            Next

            ' Called before PNP_DTable and PDV_DTable are read. Whatever it recalculates is
            ' therefore reflected in the charges and tax subtotals below, and moving it later
            ' would change that.
            RekapitulacijaPoreza_RecalculateAll(False)


            Dim ind As Integer
            Dim PNP_recordCount As Integer
            Dim PNP_postotak As Double
            Dim PNP_osnovica As Double
            Dim PNP_iznos As Double
            Dim TotalChargeAmmount As Double = 0.0

            ' The number of PNP rows sets how many charge blocks are written, one per row.
            PNP_recordCount = PNP_DTable.Rows().Count

            ' For an Integer, Nothing means 0. An empty PNP table skips the whole block and leaves
            ' TotalChargeAmmount at zero.
            If PNP_recordCount <> Nothing Then

                For ind = 0 To PNP_recordCount - 1

                    PNP_postotak = Module1.DB_Database_To_App_GetDouble(PNP_DTable.Rows(ind)("PNP_postotak"))
                    PNP_osnovica = Module1.DB_Database_To_App_GetDouble(PNP_DTable.Rows(ind)("PNP_osnovica"))
                    PNP_iznos = Module1.DB_Database_To_App_GetDouble(PNP_DTable.Rows(ind)("PNP_iznos"))
                    ' Each row's amount is added to TotalChargeAmmount, which later feeds
                    ' TaxExclusiveAmount and ChargeTotalAmount.
                    TotalChargeAmmount += PNP_iznos

                    str.Append("<cac:AllowanceCharge>")
                    str.Append("<cbc:ChargeIndicator>true</cbc:ChargeIndicator>")
                    str.Append("<cbc:AllowanceChargeReason> Porez na promet usluga/Porez na potrošnju</cbc:AllowanceChargeReason>")


                    ' The percent becomes a fraction. For example, PNP_postotak 3 is written as
                    ' 0.03.
                    str.Append("<cbc:MultiplierFactorNumeric>" + DoubleToStringDot(PNP_postotak / 100) + "</cbc:MultiplierFactorNumeric>")


                    str.Append("<cbc:Amount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" + Get_String_Double_WebService(PNP_iznos) + "</cbc:Amount>")
                    str.Append("<cbc:BaseAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" + Get_String_Double_WebService(PNP_osnovica) + "</cbc:BaseAmount>")
                    str.Append("<cac:TaxCategory>")
                    ' Every PNP charge carries the same fixed exempt category, reason and FRE
                    ' scheme name, whatever its rate.
                    str.Append(" <cbc:ID>E</cbc:ID>")
                    str.Append("<cbc:Name> OSLOBOĐENO_POREZA</cbc:Name>")
                    str.Append(" <cbc:Percent> 0.00</cbc:Percent>")
                    str.Append("<cbc:TaxExemptionReason> Izuzeto od poreza po čl.33 st.3 Zakona o PDV-u</cbc:TaxExemptionReason>")
                    str.Append(" <cac:TaxScheme>")
                    str.Append("<cbc:Name> FRE</cbc:Name>")
                    str.Append(" <cbc:TaxTypeCode>ZeroRated</cbc:TaxTypeCode>")
                    str.Append("</cac:TaxScheme>")
                    str.Append("</cac:TaxCategory>")


                    str.Append("</cac:AllowanceCharge>")
                Next


            End If

            Dim pn_postotak As Double
            ' A nonzero PN_IZNOS writes this charge, adds a matching zero-tax subtotal under
            ' TaxTotal, and is added into TaxExclusiveAmount and ChargeTotalAmount.
            If PN_IZNOS <> 0 Then

                ' The rate depends on the document date: documents dated after the fixed cut-off
                ' use 0.1, all others 0.07.
                If DATE_DOCUMENT > New DateTime(2025, 1, 1) Then
                    pn_postotak = 0.1
                Else
                    pn_postotak = 0.07
                End If
                str.Append(" <cac:AllowanceCharge>")
                str.Append(" <cbc:ChargeIndicator>true</cbc:ChargeIndicator>")
                str.Append(" <cbc:AllowanceChargeReason>Povratna naknada</cbc:AllowanceChargeReason>")
                str.Append(" <cbc:MultiplierFactorNumeric>" + Get_String_Double_WebService(PN_IZNOS / pn_postotak) + "</cbc:MultiplierFactorNumeric> ")
                str.Append(" <cbc:Amount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" + Get_String_Double_WebService(PN_IZNOS) + "</cbc:Amount>")
                str.Append("<cbc:BaseAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """>" + Get_String_Double_WebService(pn_postotak) + "</cbc:BaseAmount>")
                str.Append(" <cac:TaxCategory> ")
                str.Append(" <cbc:ID>E</cbc:ID> ")
                str.Append(" <cbc:Percent>0</cbc:Percent> ")
                str.Append(" <cbc:TaxExemptionReason>Povratna naknada ne podliježe oporezivanju po čl. 33. stavak 3 Zakona o PDV-u</cbc:TaxExemptionReason> ")
                str.Append(" <cac:TaxScheme> ")
                str.Append("  <cbc:ID>VAT</cbc:ID> ")
                str.Append(" </cac:TaxScheme> ")
                str.Append(" </cac:TaxCategory> ")
                str.Append("</cac:AllowanceCharge> ")

            End If

            ' A nonzero PP_IZNOS writes a charge with a fixed multiplier of 1 and no BaseAmount.
            ' It also gets its own subtotal and is added into the same two totals as PN.
            If PP_IZNOS <> 0 Then

                'Mobiteli, motori, brodice ...
                str.Append(" <cac:AllowanceCharge>")
                str.Append(" <cbc:ChargeIndicator>true</cbc:ChargeIndicator>")
                str.Append(" <cbc:AllowanceChargeReason>Posebni porez na motorna vozila (PPMV)</cbc:AllowanceChargeReason>")
                str.Append(" <cbc:MultiplierFactorNumeric>1</cbc:MultiplierFactorNumeric> ")
                str.Append(" <cbc:Amount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" + Get_String_Double_WebService(PP_IZNOS) + "</cbc:Amount>")
                str.Append(" <cac:TaxCategory> ")
                str.Append(" <cbc:ID>E</cbc:ID> ")
                str.Append(" <cbc:Percent>0</cbc:Percent> ")
                str.Append(" <cbc:TaxExemptionReason>Posebni porez na motorna vozila (PPMV)</cbc:TaxExemptionReason> ")
                str.Append(" <cac:TaxScheme> ")
                str.Append("  <cbc:ID>VAT</cbc:ID> ")
                str.Append(" </cac:TaxScheme> ")
                str.Append(" </cac:TaxCategory> ")
                str.Append("</cac:AllowanceCharge> ")

            End If

            ' Every TaxSubtotal written below sits inside this one TaxTotal, so they must all be
            ' appended before it is closed.
            str.Append(" <cac:TaxTotal>")
            ' The total tax is PDV plus the VAT of the advances, not the sum of the subtotals. For
            ' example, PDV 25 and advance VAT 10 give 35.
            str.Append(" <cbc:TaxAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" + DoubleToStringDot(PDV + TotalBavPDV) + "</cbc:TaxAmount>")
            Dim PDV_recordCount As Integer
            Dim PDV_postotak As Double
            Dim PDV_osnovica As Double
            Dim PDV_iznos As Double
            Dim oslobodjeno_osnovica As Double = 0.0
            PDV_recordCount = PDV_DTable.Rows().Count


            ' With no PDV rows, no standard-rate subtotal is written and oslobodjeno_osnovica
            ' stays 0.
            If PDV_recordCount <> Nothing Then

                PDV_postotak = mod_Global.GetValue(PDV_DTable.Rows(0), "PDV_postotak")

                ' A single zero-rate row writes no standard-rate subtotal. Its base becomes the
                ' exempt base that is handled below.
                If PDV_recordCount = 1 And PDV_postotak = 0 Then
                    If PDV_postotak = 0 Then
                        oslobodjeno_osnovica = mod_Global.GetValue(PDV_DTable.Rows(0), "PDV_osnovica")
                    End If
                Else

                    ' With several rows, or one nonzero row, each row with a nonzero rate writes
                    ' its own S subtotal.
                    For ind = 0 To PDV_recordCount - 1

                        PDV_postotak = mod_Global.GetValue(PDV_DTable.Rows(ind), "PDV_postotak")
                        PDV_osnovica = mod_Global.GetValue(PDV_DTable.Rows(ind), "PDV_osnovica")
                        PDV_iznos = mod_Global.GetValue(PDV_DTable.Rows(ind), "PDV_iznos")

                        If PDV_postotak = 0 Then

                            ' A zero-rate row writes no S subtotal. Its base is carried to the
                            ' exempt subtotal below instead.
                            oslobodjeno_osnovica = PDV_osnovica

                        Else

                            ' Example: a 25 percent row with base 100 and tax 25 writes
                            ' TaxableAmount 100, TaxAmount 25 and Percent 25.
                            str.Append(" <cac:TaxSubtotal>")
                            str.Append(" <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """>" + Get_String_Double_WebService(PDV_osnovica) + "</cbc:TaxableAmount> ")
                            str.Append(" <cbc:TaxAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" + Get_String_Double_WebService(PDV_iznos) + "</cbc:TaxAmount>")
                            str.Append(" <cac:TaxCategory> ")
                            str.Append(" <cbc:ID>S</cbc:ID>") 'Klasificirajte kategorije PDV-a sa globalnim identifikatorom
                            str.Append(" <cbc:Percent>" + DoubleToStringDot(PDV_postotak) + "</cbc:Percent>")
                            str.Append(" <cac:TaxScheme> ")
                            str.Append(" <cbc:ID>VAT</cbc:ID> ")
                            str.Append("      </cac:TaxScheme>")
                            str.Append("    </cac:TaxCategory> ")
                            str.Append("  </cac:TaxSubtotal>")

                        End If
                    Next
                End If

            End If

            ' An exempt subtotal is written only when there is an exempt base and the supplier is
            ' in the PDV system. IsOslobodjeno and BS_ID then choose which kind.
            If oslobodjeno_osnovica <> 0 And G_Postavke_DB.FIN_IS_IN_PDV = True Then
                If IsOslobodjeno() = False Then

                    If BS_ID = 8 Then 'Reverse charge
                        str.Append("  <cac:TaxSubtotal>")
                        str.Append(" <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" + Get_String_Double_WebService(oslobodjeno_osnovica) + "</cbc:TaxableAmount> ")
                        str.Append(" <cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount> ")
                        str.Append(" <cac:TaxCategory> ")
                        ' Category AE has a fixed reason text. The other branch below uses the
                        ' bill DESCRIPTION as the reason.
                        str.Append(" <cbc:ID>AE</cbc:ID> ") 'Klasificirajte kategorije PDV-a sa globalnim identifikatorom - prijenos porezne obveze
                        str.Append(" <cbc:Percent>0</cbc:Percent> ")
                        str.Append(" <cbc:TaxExemptionReason>Prijenos porezne obveze ('Reverse charge')</cbc:TaxExemptionReason> ")
                        str.Append(" <cac:TaxScheme> ")
                        str.Append(" <cbc:ID>VAT</cbc:ID> ")
                        str.Append(" </cac:TaxScheme>")
                        str.Append(" </cac:TaxCategory>")
                        str.Append(" </cac:TaxSubtotal>")

                    Else
                        str.Append("  <cac:TaxSubtotal>")
                        str.Append(" <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" + Get_String_Double_WebService(oslobodjeno_osnovica) + "</cbc:TaxableAmount> ")
                        str.Append(" <cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount> ")
                        str.Append(" <cac:TaxCategory> ")
                        str.Append(" <cbc:ID>E</cbc:ID> ") 'Klasificirajte kategorije PDV-a sa globalnim identifikatorom - oslobođeno -izvoz
                        str.Append(" <cbc:Percent>0</cbc:Percent> ")
                        ' The escaped DESCRIPTION doubles as the exemption reason. It is the same
                        ' text that went into the header note.
                        str.Append(" <cbc:TaxExemptionReason>" + System.Security.SecurityElement.Escape(DESCRIPTION) + "</cbc:TaxExemptionReason> ")
                        str.Append(" <cac:TaxScheme> ")
                        str.Append(" <cbc:ID>VAT</cbc:ID> ")
                        str.Append(" </cac:TaxScheme>")
                        str.Append(" </cac:TaxCategory>")
                        str.Append(" </cac:TaxSubtotal>")

                    End If
                Else

                    ' When IsOslobodjeno is true, category E is written without any exemption
                    ' reason element.
                    str.Append("  <cac:TaxSubtotal>")
                    str.Append(" <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" + Get_String_Double_WebService(oslobodjeno_osnovica) + "</cbc:TaxableAmount> ")
                    str.Append(" <cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount> ")
                    str.Append(" <cac:TaxCategory> ")
                    str.Append(" <cbc:ID>E</cbc:ID> ") 'Klasificirajte kategorije PDV-a sa globalnim identifikatorom - oslobođeno
                    str.Append(" <cbc:Percent>0</cbc:Percent> ")
                    str.Append(" <cac:TaxScheme> ")
                    str.Append(" <cbc:ID>VAT</cbc:ID> ")
                    str.Append(" </cac:TaxScheme>")
                    str.Append(" </cac:TaxCategory>")
                    str.Append(" </cac:TaxSubtotal>")

                End If
            ElseIf G_Postavke_DB.FIN_IS_IN_PDV = False Then

                ' When the supplier is outside the PDV system, this subtotal is always written,
                ' even with a zero base.
                str.Append(" <cac:TaxSubtotal>")
                str.Append(" <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" + Get_String_Double_WebService(oslobodjeno_osnovica) + "</cbc:TaxableAmount> ")
                str.Append(" <cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount> ")
                str.Append(" <cac:TaxCategory> ")
                str.Append(" <cbc:ID>E</cbc:ID> ") 'Klasificirajte kategorije PDV-a sa globalnim identifikatorom - oslobođeno
                str.Append(" <cbc:Percent>0.00</cbc:Percent>")
                ' SetControlStatic receives the default text and a key. The text it returns is
                ' used as the exemption reason.
                str.Append(" <cbc:TaxExemptionReason>" + SetControlStatic("Obveznik nije u sustavu PDV-a, PDV nije obračunat na temelju članka 90. stavka 1. Zakona o PDV-u.", "FIN_NOT_IN_PDV_DESCRIPTION", False) + "</cbc:TaxExemptionReason> ")
                str.Append(" <cac:TaxScheme>")
                str.Append(" <cbc:ID>VAT</cbc:ID> ")
                str.Append(" </cac:TaxScheme>")
                str.Append(" </cac:TaxCategory>")
                str.Append(" </cac:TaxSubtotal>")

            End If

            ' Mirrors the PN charge above. Its taxable amount equals PN_IZNOS, and its tax is a
            ' fixed 0.
            If PN_IZNOS <> 0 Then
                str.Append(" <cac:TaxSubtotal > ")
                str.Append(" <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" + Get_String_Double_WebService(PN_IZNOS) + "</cbc:TaxableAmount>") '<!-- Osnovica PN -->
                str.Append("<cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount>")
                str.Append("<cac:TaxCategory>")
                str.Append(" <cbc:ID>E</cbc:ID>")
                str.Append(" <cbc:Percent>0</cbc:Percent>")
                str.Append(" <cbc:TaxExemptionReason>Povratna naknada ne podliježe oporezivanju po čl. 33. stavak 3 Zakona o PDV-u</cbc:TaxExemptionReason>")
                str.Append(" <cac:TaxScheme>")
                str.Append(" <cbc:ID>VAT</cbc:ID> ")
                str.Append("</cac:TaxScheme>")
                str.Append("</cac:TaxCategory>")
                str.Append("</cac:TaxSubtotal>")
            End If

            ' Mirrors the PP charge, with PP_IZNOS as the taxable amount and 0 tax.
            If PP_IZNOS <> 0 Then
                str.Append(" <cac:TaxSubtotal > ")
                str.Append(" <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" + Get_String_Double_WebService(PP_IZNOS) + "</cbc:TaxableAmount>")
                str.Append("<cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount>")
                str.Append("<cac:TaxCategory>")
                str.Append(" <cbc:ID>E</cbc:ID>")
                str.Append(" <cbc:Percent>0</cbc:Percent>")
                str.Append(" <cbc:TaxExemptionReason>Posebni porez na motorna vozila (PPMV)</cbc:TaxExemptionReason>")
                str.Append(" <cac:TaxScheme>")
                str.Append(" <cbc:ID>VAT</cbc:ID> ")
                str.Append("</cac:TaxScheme>")
                str.Append("</cac:TaxCategory>")
                str.Append("</cac:TaxSubtotal>")
            End If

            ' The margin subtotal has no TaxableAmount, only a zero TaxAmount, written whenever
            ' BL_PP_MARZA_TOTAL_IZNOS is nonzero.
            If BL_PP_MARZA_TOTAL_IZNOS <> 0 Then
                str.Append("<cac:TaxSubtotal>")
                str.Append(" <cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount>")
                str.Append("<cac:TaxCategory>")
                str.Append(" <cbc:ID>S</cbc:ID>")
                str.Append("<cbc:Name> PPOM</cbc:Name>")
                str.Append(" <cbc:Percent>0</cbc:Percent>")
                str.Append("<cbc:TaxExemptionReason> Posebni postupak oporezivanja marže - rabljena dobra</cbc:TaxExemptionReason>")
                str.Append(" <cac:TaxScheme>")
                str.Append("<cbc:Name>VAT</cbc:Name>")
                str.Append(" <cbc:TaxTypeCode>ZeroRated</cbc:TaxTypeCode>")
                str.Append("</cac:TaxScheme>")
                str.Append("</cac:TaxCategory>")
                str.Append("</cac:TaxSubtotal>")
            End If

            str.Append("</cac:TaxTotal> ")

            str.Append(" <cac:LegalMonetaryTotal>")
            ' Example: PRICE 100, PDV 25, Fisk_total 125, no charges, one advance with price 50
            ' and VAT 10. This gives LineExtension 140, TaxExclusive 140, TaxInclusive 175,
            ' Prepaid 50, Payable 125 and tax 35.
            str.Append(" <cbc:LineExtensionAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" + DoubleToStringDot(Me.PRICE + TotalBAVPrice - TotalBavPDV) + "</cbc:LineExtensionAmount> ")
            str.Append(" <cbc:TaxExclusiveAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" + DoubleToStringDot(Me.PRICE + TotalChargeAmmount + PN_IZNOS + PP_IZNOS + TotalBAVPrice - TotalBavPDV) + "</cbc:TaxExclusiveAmount>")
            str.Append(" <cbc:TaxInclusiveAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" + DoubleToStringDot(Me.Fisk_total + TotalBAVPrice) + "</cbc:TaxInclusiveAmount> ")
            ' The allowance total is fixed at 0. Line discounts appear only inside each
            ' InvoiceLine.
            str.Append(" <cbc:AllowanceTotalAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>0</cbc:AllowanceTotalAmount>")
            ' This equals the sum of the PNP, PN and PP charges written above, so changing one of
            ' them also changes this total.
            str.Append(" <cbc:ChargeTotalAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" + Get_String_Double_WebService(PN_IZNOS + TotalChargeAmmount + PP_IZNOS) + "</cbc:ChargeTotalAmount>")
            str.Append(" <cbc:PrepaidAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" + DoubleToStringDot(TotalBAVPrice) + "</cbc:PrepaidAmount>")
            ' The payable amount is Fisk_total as it stands. Advances are not subtracted here;
            ' they appear separately as PrepaidAmount.
            str.Append(" <cbc:PayableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" + DoubleToStringDot(Me.Fisk_total) + "</cbc:PayableAmount> ")
            str.Append("</cac:LegalMonetaryTotal>")

            Dim TotalEracunVPstavke As Double = 0.0


            Dim i_last As Integer
            ' Bill types 2 and 5 get exactly one line, built from the header values. All other
            ' types get one line per dtArticals row.
            If BILL_TYPE_ID = 2 Or BILL_TYPE_ID = 5 Then
                i_last = 0
            Else
                ' An empty dtArticals gives i_last = -1, so the loop below runs zero times and no
                ' InvoiceLine is written.
                i_last = dtArticals.Rows.Count - 1
                TotalEracunVPstavke = GetEracun_vp_stavke()
            End If


            'Article
            For rowIndex As Integer = 0 To i_last

                Dim BA_MJERA As String 'Jedinica mjere u kojoj je iskazana količina robe ili usluga
                Dim bam As String 'Šifra jedinice mjere
                Dim BA_COUNT As Double 'Količina robe ili usluga
                Dim BA_TOTAL As Double 'Iznos stavke bez PDV-a
                Dim BA_PRICE As Double 'Cijena artikla
                Dim BA_TOTAL_WITH_TAX As Double 'Iznos stavke s porezima
                Dim BA_PP_MARZA_OSNOVICA As Double 'Neoporeziva osnovica
                Dim BA_TAX_FACTURED As Double 'vrijednost PDV-a
                Dim BA_TAX_PNP_FACTURED As Double 'vrijednost potrošnje
                Dim TAX_IS_PP_MARZA As Boolean 'Koristi se PDV prodaje kod PP marze
                Dim ART_PP_PERCENTAGE As Double 'Postotak Neoporeziva osnovica
                Dim BA_DISCOUNT As Double 'Popust
                Dim BA_PDV_POPUST As Double 'PDV POPUST
                Dim BA_PDV_POP_PP_MARZA As Double
                Dim BA_PN As Double

                Dim BA_TAX_ID As Integer
                Dim TAX_ID_ORIG As Integer
                Dim BA_BAR_KOD As String 'Univerzalni kod proizvoda (EAN)
                Dim ART_OPIS As String 'Detaljan opis artikla
                Dim ART_SIFRA As String 'Šifra artikla prodavatelja
                Dim ART_SIFRA_DOBAVLJACA As String 'Šifra artikla Kupca

                If BILL_TYPE_ID = 2 Or BILL_TYPE_ID = 5 Then
                    'AVANS
                    Dim negative As Integer = 1
                    BA_MJERA = "kom"
                    bam = DRATATO.mod_Functions.GetQuantityCode(BA_MJERA, False)
                    ' The sign moves onto the quantity. For example, PRICE -200 gives BA_COUNT -1,
                    ' BA_PRICE 200 and BA_TOTAL -200, so count times price still equals the total.
                    If PRICE < 0 Then
                        negative = -1
                    End If
                    BA_COUNT = 1 * negative
                    BA_TOTAL = PRICE
                    BA_PRICE = PRICE * negative
                    BA_DISCOUNT = 0.0
                    BA_TOTAL_WITH_TAX = Fisk_total
                    BA_PP_MARZA_OSNOVICA = 0.0
                    ' The rate is m_TAX_AVANS, and the tax id is TAX_ID_AVANS compared against
                    ' DEFAULT_TAX_ID. That comparison later decides which zero-rate category this
                    ' line gets.
                    BA_TAX_FACTURED = m_TAX_AVANS
                    BA_TAX_PNP_FACTURED = 0.0
                    TAX_IS_PP_MARZA = False

                    ART_PP_PERCENTAGE = 0.0


                    BA_PN = 0.0
                    BA_PN *= BA_COUNT

                    BA_TAX_ID = TAX_ID_AVANS
                    TAX_ID_ORIG = G_Postavke_DB.DEFAULT_TAX_ID

                    BA_BAR_KOD = "" 'Univerzalni kod proizvoda (EAN)
                    ART_SIFRA = ""
                    ART_SIFRA_DOBAVLJACA = ""

                    ' The escaped bill DESCRIPTION becomes the item name of this single line.
                    ART_OPIS = System.Security.SecurityElement.Escape(DESCRIPTION)

                    If TAX_IS_PP_MARZA > 0 Then
                        BA_PDV_POPUST = 0
                    Else

                        BA_PDV_POPUST = RoundDecimal(BA_TOTAL * ((BA_TAX_FACTURED) / 100.0), 2)
                        BA_PDV_POP_PP_MARZA = RoundDecimal(BA_TOTAL * ((BA_TAX_PNP_FACTURED) / 100.0), 2)
                    End If

                Else

                    'ARTIKAL

                    BA_MJERA = mod_Global.GetValue(dtArticals.Rows(rowIndex), "BA_MJERA") 'Jedinica mjere u kojoj je iskazana količina robe ili usluga
                    ' The unit code from GetQuantityCode is used for both InvoicedQuantity and
                    ' BaseQuantity, so the two always agree.
                    bam = DRATATO.mod_Functions.GetQuantityCode(BA_MJERA, False)
                    BA_COUNT = mod_Global.GetValue(dtArticals.Rows(rowIndex), "BA_COUNT") 'Količina robe ili usluga
                    ' The total, price and discount are rounded to two decimals before they are
                    ' used in the line and discount amounts.
                    BA_TOTAL = RoundDecimal(mod_Global.GetValue(dtArticals.Rows(rowIndex), "TOTAL"), 2)  'UKUPNO Iznos stavke bez PDV-a
                    BA_PRICE = RoundDecimal(mod_Global.GetValue(dtArticals.Rows(rowIndex), "BA_PRICE"), 2) 'Cijena artikla
                    BA_DISCOUNT = RoundDecimal(mod_Global.GetValue(dtArticals.Rows(rowIndex), "BA_DISCOUNT"), 2) 'Popust
                    BA_TOTAL_WITH_TAX = mod_Global.GetValue(dtArticals.Rows(rowIndex), "BA_TOTAL") 'UKUPNO Cijena artikla s porezima i popustima, ALI BEZ NAKNADA
                    BA_PP_MARZA_OSNOVICA = mod_Global.GetValue(dtArticals.Rows(rowIndex), "BA_PP_MARZA_OSNOVICA") 'Neoporeziva osnovica
                    BA_TAX_FACTURED = mod_Global.GetValue(dtArticals.Rows(rowIndex), "TAX_VALUE") 'vrijednost PDV-a
                    BA_TAX_PNP_FACTURED = mod_Global.GetValue(dtArticals.Rows(rowIndex), "TAX_PNP_VALUE") 'vrijednost potrošnje
                    TAX_IS_PP_MARZA = mod_Global.GetValue(dtArticals.Rows(rowIndex), "TAX_IS_PP_MARZA") 'Koristi se PDV prodaje kod PP marze
                    ART_PP_PERCENTAGE = mod_Global.GetValue(dtArticals.Rows(rowIndex), "ART_PP_PERCENTAGE") 'Postotak Neoporeziva osnovica

                    BA_PN = mod_Global.GetValue(dtArticals.Rows(rowIndex), "BA_PN")
                    BA_PN *= BA_COUNT

                    ' These two values come from m_dtArticals with the same rowIndex as
                    ' dtArticals, so the two tables must keep the same row order.
                    BA_TAX_ID = mod_Global.GetValue(m_dtArticals.Rows(rowIndex), "BA_TAX_ID")
                    TAX_ID_ORIG = mod_Global.GetValue(m_dtArticals.Rows(rowIndex), "TAX_ID_ORIG")

                    BA_BAR_KOD = mod_Global.GetValue(dtArticals.Rows(rowIndex), "ART_BAR_KOD") 'Univerzalni kod proizvoda (EAN)

                    ART_OPIS = mod_Global.GetValue(dtArticals.Rows(rowIndex), "BA_ART_OPIS")
                    ART_SIFRA = mod_Global.GetValue(dtArticals.Rows(rowIndex), "ART_SIFRA") 'Šifra artikla prodavatelja
                    ART_SIFRA_DOBAVLJACA = mod_Global.GetValue(dtArticals.Rows(rowIndex), "ART_SIFRA_DOBAVLJACA") 'Šifra artikla Kupca
                    ' The description and both codes are cleaned before being written, because
                    ' they go into element content unescaped.
                    ART_OPIS = RemoveIllegalXMLCharacters(ART_OPIS)
                    ART_SIFRA = RemoveIllegalXMLCharacters(ART_SIFRA)
                    ART_SIFRA_DOBAVLJACA = RemoveIllegalXMLCharacters(ART_SIFRA_DOBAVLJACA)

                    If TAX_IS_PP_MARZA > 0 Then
                        BA_PDV_POPUST = 0
                    Else
                        BA_PDV_POPUST = RoundDecimal(BA_TOTAL * ((BA_TAX_FACTURED) / 100.0), 2)
                        BA_PDV_POP_PP_MARZA = RoundDecimal(BA_TOTAL * ((BA_TAX_PNP_FACTURED) / 100.0), 2)
                    End If

                End If
                str.Append(" <cac:InvoiceLine> ")

                ' Line IDs are rowIndex + 1, so they run 1, 2, 3 and so on in table order.
                str.Append(" <cbc:ID>" + (rowIndex + 1).ToString + "</cbc:ID>")


                str.Append(" <cbc:InvoicedQuantity unitCode = " & Chr(34) & bam & Chr(34) & ">" + Get_String_Double_WebService(BA_COUNT) + "</cbc:InvoicedQuantity> ")
                str.Append(" <cbc:LineExtensionAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" + Get_String_Double_WebService(BA_TOTAL) + "</cbc:LineExtensionAmount>")

                ' The discount percent becomes a fraction and the base is price × count. Example:
                ' 10% on 3 pieces at 20 writes 0.1 as the multiplier and 60 as the base, with
                ' the base less BA_TOTAL as the amount.
                If BA_DISCOUNT <> 0 Then
                    str.Append("<cac:AllowanceCharge>")
                    str.Append("<cbc:ChargeIndicator>false</cbc:ChargeIndicator>")
                    str.Append(" <cbc:AllowanceChargeReason>POPUST</cbc:AllowanceChargeReason> ")
                    str.Append("<cbc:MultiplierFactorNumeric>" + Get_String_Double_WebService(BA_DISCOUNT / 100) + "</cbc:MultiplierFactorNumeric>")
                    str.Append(" <cbc:Amount currencyID =""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" + Get_String_Double_WebService(RoundDecimal(BA_PRICE * BA_COUNT - BA_TOTAL, 2)) + "</cbc:Amount>")
                    str.Append("<cbc:BaseAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" + Get_String_Double_WebService(BA_PRICE * BA_COUNT) + "</cbc:BaseAmount>")
                    str.Append("</cac:AllowanceCharge>")
                End If


                str.Append(" <cac:Item> ")
                str.Append(" <cbc:Name>" + ART_OPIS + "</cbc:Name>") 'Naziv stavke računa
                str.Append("<cac:BuyersItemIdentification>")

                ' An empty code writes a self-closing ID element that carries only the schemeID.
                If ART_SIFRA = "" Then
                    str.Append(" <cbc:ID schemeID =""0141""/>")
                Else
                    str.Append(" <cbc:ID schemeID =""0141"">" + ART_SIFRA + "</cbc:ID>")
                End If

                str.Append("</cac:BuyersItemIdentification>")

                str.Append(" <cac:SellersItemIdentification>")

                If ART_SIFRA_DOBAVLJACA = "" Then
                    str.Append(" <cbc:ID schemeID =""0141""/>")
                Else
                    str.Append(" <cbc:ID schemeID =""0141"">" + ART_SIFRA_DOBAVLJACA + "</cbc:ID>")
                End If

                str.Append("</cac:SellersItemIdentification>")

                str.Append("<cac:StandardItemIdentification>")

                If BA_BAR_KOD = "" Then
                    str.Append(" <cbc:ID schemeID =""0141""/>")
                Else
                    str.Append(" <cbc:ID schemeID =""0141"">" + BA_BAR_KOD + "</cbc:ID>")
                End If

                str.Append("</cac:StandardItemIdentification>")

                ' A margin-taxed line writes no ClassifiedTaxCategory element at all.
                If TAX_IS_PP_MARZA = True Then
                Else
                    If BA_TAX_FACTURED = 0 Then

                        ' Matching tax ids give a plain E category with no reason. For the type 2
                        ' and 5 line, this happens only when TAX_ID_AVANS equals DEFAULT_TAX_ID.
                        If BA_TAX_ID = TAX_ID_ORIG Then
                            str.Append("<cac:ClassifiedTaxCategory>")
                            str.Append(" <cbc:ID>E</cbc:ID> ") 'Klasificirajte kategorije PDV-a sa globalnim identifikatorom - oslobođeno
                            str.Append(" <cbc:Percent>0.00</cbc:Percent> ")
                            str.Append(" <cac:TaxScheme> ")
                            str.Append(" <cbc:ID>VAT</cbc:ID> ")
                            str.Append("</cac:TaxScheme>")
                            str.Append("</cac:ClassifiedTaxCategory>")
                        Else
                            If BS_ID = 8 Then 'Reverse charge
                                str.Append("<cac:ClassifiedTaxCategory>")
                                str.Append(" <cbc:ID>AE</cbc:ID> ") 'Klasificirajte kategorije PDV-a sa globalnim identifikatorom - prijenos porezne obveze
                                str.Append(" <cbc:Percent>0</cbc:Percent> ")
                                str.Append(" <cac:TaxScheme> ")
                                str.Append(" <cbc:ID>VAT</cbc:ID> ")
                                str.Append("</cac:TaxScheme>")
                                str.Append("</cac:ClassifiedTaxCategory>")
                            Else

                                ' Zero-rate lines that are not AE get category E with the bill
                                ' DESCRIPTION as the reason, matching the exempt subtotal.
                                str.Append("<cac:ClassifiedTaxCategory>")
                                str.Append(" <cbc:ID>E</cbc:ID> ") 'Klasificirajte kategorije PDV-a sa globalnim identifikatorom - oslobođeno
                                str.Append(" <cbc:Percent>0</cbc:Percent> ")
                                str.Append(" <cbc:TaxExemptionReason>" + System.Security.SecurityElement.Escape(DESCRIPTION) + "</cbc:TaxExemptionReason> ")
                                str.Append(" <cac:TaxScheme> ")
                                str.Append(" <cbc:ID>VAT</cbc:ID> ")
                                str.Append("</cac:TaxScheme>")
                                str.Append("</cac:ClassifiedTaxCategory>")
                            End If
                        End If


                    Else
                        'NORMALNO OPOREZIVANJE
                        str.Append("<cac:ClassifiedTaxCategory>")
                        ' The line's TAX_VALUE goes in directly as the percent. For example, 25
                        ' writes Percent 25 under category S.
                        str.Append(" <cbc:ID>S</cbc:ID> ")
                        str.Append(" <cbc:Percent>" + DoubleToStringDot(BA_TAX_FACTURED) + "</cbc:Percent> ") 'Ovdje ulazi PDV postotak
                        str.Append(" <cac:TaxScheme> ")
                        str.Append(" <cbc:ID>VAT</cbc:ID> ")
                        str.Append("</cac:TaxScheme>")
                        str.Append("</cac:ClassifiedTaxCategory>")

                    End If
                End If


                str.Append("  </cac:Item>")
                str.Append("  <cac:Price>")
                ' The price is per one unit: BaseQuantity is fixed at 1 with the line's unit code.
                str.Append(" <cbc:PriceAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" + DoubleToStringDot(BA_PRICE) + "</cbc:PriceAmount>")
                str.Append("    <cbc:BaseQuantity unitCode=""" & bam & """>" + DoubleToStringDot(1) + "</cbc:BaseQuantity>")
                str.Append("  </cac:Price>")
                str.Append("</cac:InvoiceLine>")


            Next


            ' The root element is closed only after all lines, so anything appended after this
            ' would make the string malformed.
            str.Append("   </Invoice>")
            ' The whole string is parsed here. Any malformed fragment throws at this point and
            ' lands in the Catch block.
            ublInvoice.LoadXml(str.ToString)

            Return ublInvoice

        Catch ex As Exception
            Greska = ex.ToString()
            ' The full exception text, including the stack trace, is logged before the exception
            ' is rethrown.
            WriteTxt_eRN(Greska)
            ' The rethrown Exception carries only the original message behind a fixed prefix. The
            ' original exception type is not passed on to the caller.
            Throw New Exception("Greška GetXML!  Greška: " + ex.Message)
        End Try
    End Function

#End Region

End Class
