' Turns this bill into a UBL Invoice, or a CreditNote when BS_ID() is 19, and returns it parsed as
' an XmlDocument. The single method first resolves and checks the buyer, sums advances and
' refreshes the tax tables. It then appends text to one StringBuilder in output order: an optional
' HRFISK20Data extension with its own tax totals, a signature placeholder, header and references,
' attachments, both parties, delivery and payment, document-level charges, TaxTotal, monetary
' totals and the lines. It writes BL_FISK2_PROCES, and for margin bills PDV and PRICE, back to the
' bill, so later sections see those values. Every failure is logged and rethrown.
Imports System.Xml
Imports DRATATO

Partial Public Class FIN_Bill


    ''' <summary>
    ''' Takes no arguments. Every value comes from this bill's fields and tables, the G_Postavke_DB
    ''' settings and the BASE_Company and BASE_Contact records it loads. Validation errors are
    ''' thrown inside the Try, so the caller gets the prefixed exception from the Catch rather than
    ''' the raw message. On success the returned document holds exactly the text built below.
    ''' </summary>
    Public Function GetXML_e_RACUN_UBL_21_FISKALIZACIJA2() As XmlDocument

        ' Stays empty until the whole XML string is finished. The Catch logs it through
        ' WriteTxt_eRN, so a failure during validation or building logs an empty text, and only a
        ' parse failure logs the document itself.
        Dim err As String = ""
        ' Collects the whole document as text. Appends run strictly in output order, so moving a
        ' block moves its element in the result; the UBL schema fixes the order of these elements,
        ' so blocks should only move in step with that order.
        Dim sXML As New System.Text.StringBuilder


        Try

            ' Loaded from COMPANY_ID even when that is 0; its data is read only inside the
            ' COMPANY_ID > 0 branch.
            Dim c As New BASE_Company(COMPANY_ID, "")
            ' Set only when the bill's company has a head company. It then keeps the original
            ' record while c is replaced by the head company.
            Dim cPJ As BASE_Company = Nothing

            ' Buyer fields start empty. A bill with no company and no contact leaves sOIB empty
            ' and is stopped by the OIB check below.
            Dim sOIB As String = ""
            Dim sNAME As String = ""
            Dim sSTREET As String = ""
            Dim sZIP As String = ""
            Dim sTOWN As String = ""
            ' Buyer-side contact person name, filled only from a contact record. It is separate
            ' from Me.USER_FACTURED, which names the seller's contact.
            Dim sUSER_FACTURED As String = ""
            Dim sCOUNTRY_SIFRA As String = ""
            ' Seller country code, used in the seller address and as the prefix of the seller's
            ' VAT CompanyID.
            Dim sCOMPANY_COUNTRY_SIFRA As String = ""

            ' Filled only on the company path. A non-empty value adds a business-unit suffix to
            ' the buyer's PartyIdentification ID.
            Dim COMPANY_SIFRA_POSLOVNE_JEDINICE As String = ""
            Dim sKONTAKT_E As String = ""

            sCOMPANY_COUNTRY_SIFRA = mod_Global.G_Postavke_DB.COMPANY.ADDRES_COUNTRY_SIFRA
            ' An empty setting falls back to "HR", so the seller country element is never written
            ' empty.
            If sCOMPANY_COUNTRY_SIFRA = "" Then sCOMPANY_COUNTRY_SIFRA = "HR"


            ' A company on the bill takes precedence over a contact. The contact branch runs only
            ' when COMPANY_ID is 0 or less and CONTACT_ID is set.
            If COMPANY_ID > 0 Then

                ' For a company with a head company, identity and address come from the head
                ' company, while the business-unit code and email come from the original record.
                ' Example: a company whose HEAD_COMPANY_ID is 5 ends with c as company 5 and cPJ
                ' as the original.
                If c.HEAD_COMPANY_ID > 0 Then
                    cPJ = c
                    c = New BASE_Company(c.HEAD_COMPANY_ID, "")
                End If

                sOIB = c.OIB
                sNAME = c.CompanyName

                ' Street, postcode, city and country come from c, which is the head company when
                ' one exists.
                sSTREET = c.ADDRES_STREET
                sZIP = c.ADDRES_POSTALCODE
                sTOWN = c.ADDRESS_CITY
                sCOUNTRY_SIFRA = c.ADDRES_COUNTRY_SIFRA


                ' cPJ is Nothing when there was no head company, so both values then come from c
                ' itself.
                If cPJ Is Nothing Then
                    COMPANY_SIFRA_POSLOVNE_JEDINICE = c.SIFRA_POSLOVNE_JEDINICE
                    sKONTAKT_E = c.EMAIL

                Else
                    ' A branch keeps its own business-unit code and email even though its name,
                    ' OIB and address come from the head company.
                    COMPANY_SIFRA_POSLOVNE_JEDINICE = cPJ.SIFRA_POSLOVNE_JEDINICE
                    sKONTAKT_E = cPJ.EMAIL


                End If


            ElseIf CONTACT_ID <> Nothing Then
                ' On the contact path the name is first name plus family name, trimmed so that an
                ' empty first name leaves no leading space. The same text is also used as the
                ' buyer contact person.
                Dim p As New BASE_Contact(CONTACT_ID)
                sOIB = p.OIB
                sNAME = (p.FIRST_NAME & " " & p.FamilyName).Trim
                sSTREET = p.Street
                sZIP = p.ZIP
                sTOWN = p.Town
                sCOUNTRY_SIFRA = p.COUNTRY_SIFRA
                sKONTAKT_E = p.Email

                ' On this path the buyer contact person name equals sNAME.
                sUSER_FACTURED = (p.FIRST_NAME & " " & p.FamilyName).Trim

            End If

            ' Applies to both paths: an empty buyer country becomes "HR". The value feeds the
            ' buyer address, the buyer VAT CompanyID prefix and the delivery country.
            If sCOUNTRY_SIFRA = "" Then sCOUNTRY_SIFRA = "HR"

            ' When a bill has both a company and a contact, the contact supplies the contact
            ' person name. It replaces the company email only when its own email is not empty.
            If COMPANY_ID > 0 And CONTACT_ID <> Nothing Then
                Dim cc As New BASE_Contact(CONTACT_ID)
                If cc.Email <> "" Then sKONTAKT_E = cc.Email

                sUSER_FACTURED = (cc.FIRST_NAME & " " & cc.FamilyName).Trim
            End If


            ' The value is trimmed before the test, so an OIB of only spaces is refused too. The
            ' message says that e-invoices cannot be sent to partners without an OIB. This check
            ' runs before the process and address checks, so it is the first error reported.
            If sOIB.Trim = "" Then
                Throw New System.Exception("Greška GetXML_e_RACUN!  Nije dozvoljeno slanje eračuna partnerima bez definiranog OIB-a!!!")
            End If


            ' BILL_TYPE_ID 2 and 5 take the single-line advance path in the line loop. For them
            ' the process is forced to "P4", which overwrites any value stored on the bill.
            If BILL_TYPE_ID = 2 Or BILL_TYPE_ID = 5 Then
                Me.BL_FISK2_PROCES = "P4"
            End If

            ' Other bill types need BL_FISK2_PROCES set beforehand. It becomes the ProfileID, and
            ' an empty value stops the export.
            If Me.BL_FISK2_PROCES = "" Then
                Throw New System.Exception("Nije odabran 'Poslovni proces'!")
            End If


            ' Street, town and postcode are all required. The test uses the raw values, before the
            ' cleaning below.
            If sSTREET = "" Or sTOWN = "" Or sZIP = "" Then
                Throw New System.Exception("Nisu postavljeni svi podaci adrese partnera (ulica, grad  i poštanski broj)!")
            End If



            ' Only the name and street go through RemoveIllegalXMLCharacters, and the town is
            ' escaped; ZIP and email are written as they are.
            sNAME = RemoveIllegalXMLCharacters(sNAME)
            sSTREET = RemoveIllegalXMLCharacters(sSTREET)
            ' SecurityElement.Escape replaces &, <, >, quotes and apostrophes with entity
            ' references, so a town "A & B" is written as "A &amp; B".
            sTOWN = System.Security.SecurityElement.Escape(sTOWN)

            ' Sum of pass-through exemption bases. It grows only in the HRFISK20Data branch for
            ' in-VAT bills where IsOslobodjeno() is True. The later totals subtract whatever that
            ' branch gathered, and 0 when the branch did not run.
            Dim IZNOS_PROLAZNE_STAVKE As Double = 0
            ' Sum of PNP amounts. It is rebuilt in the document-level charge loop and then used in
            ' TaxExclusiveAmount, ChargeTotalAmount and the merged exempt base.
            Dim u_PNP As Double = 0


            ' Advance totals from dtAVANSI. The bases go into the monetary totals, and the PDV
            ' into both TaxAmount values.
            Dim avans_PDV_ukupno As Double = 0
            Dim avans_osnovica_ukupno As Double = 0
            ' One counter is shared by every For loop in the method. Each loop resets it, so no
            ' loop may rely on the value left by an earlier one.
            Dim i As Integer = 0

            ' Example: rows with BAV_PRICE 100 / BAV_PDV 25 and 40 / 10 give 140 and 35. An empty
            ' table leaves both sums at 0.
            For Each xRow As DataRow In dtAVANSI.Rows

                Dim OSNOVICA As Double = mod_Global.GetValue(xRow, "BAV_PRICE")
                Dim PDV As Double = mod_Global.GetValue(xRow, "BAV_PDV")
                avans_osnovica_ukupno += OSNOVICA
                avans_PDV_ukupno += PDV

            Next


            ' Runs before any read of PDV_DTable, PNP_DTable or OSLOBODJENJA_DTable below.
            RekapitulacijaPoreza_RecalculateAll(False)

            ' Filled only at the end by LoadXml; nothing is added to it through the DOM.
            Dim XMLDOC As New System.Xml.XmlDocument

            ' Base of a zero-rate PDV row. It is set in the extension pass and reset before the
            ' TaxTotal pass, and with several zero-rate rows the last one seen is kept. A nonzero
            ' value is what selects the exemption subtotals.
            Dim MODIFIKATOR As Double = 0
            ' Reused three ways: as the count of PDV rows, as the count of PNP rows, and later as
            ' the last line index of the line loop.
            Dim BROJ_RAZLICITIH_POREZA As Integer


            ' The declaration states UTF-8; the finished text is parsed from a string by LoadXml.
            sXML.Append("<?xml version=""1.0"" encoding=""UTF-8""?>")

            ' BS_ID() 19 selects the CreditNote root. The same test later picks the type code, the
            ' negated amounts, CreditNoteLine and the closing tag, so all of those branches must
            ' change together.
            If BS_ID() = 19 Then
                sXML.Append("<CreditNote xmlns=""urn:oasis:names:specification:ubl:schema:xsd:CreditNote-2"" xmlns:cac=""urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"" xmlns:cbc=""urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2""")
                sXML.Append(" xmlns:ext=""urn:oasis:names:specification:ubl:schema:xsd:CommonExtensionComponents-2"" xmlns:sac=""urn:oasis:names:specification:ubl:schema:xsd:SignatureAggregateComponents-2"" xmlns:sig=""urn:oasis:names:specification:ubl:schema:xsd:CommonSignatureComponents-2""")
                sXML.Append(" xmlns:hrextac=""urn:mfin.hr:schema:xsd:HRExtensionAggregateComponents-1"">")
            Else
                sXML.Append("<Invoice xmlns=""urn:oasis:names:specification:ubl:schema:xsd:Invoice-2"" xmlns:cac=""urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"" xmlns:cbc=""urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2""")
                sXML.Append(" xmlns:cct=""urn:un:unece:uncefact:data:specification:CoreComponentTypeSchemaModule:2"" xmlns:ext=""urn:oasis:names:specification:ubl:schema:xsd:CommonExtensionComponents-2"" xmlns:hrextac=""urn:hzn.hr:schema:xsd:HRExtensionAggregateComponents-1""")
                sXML.Append(" xmlns:p3=""urn:oasis:names:specification:ubl:schema:xsd:UnqualifiedDataTypes-2"" xmlns:sac=""urn:oasis:names:specification:ubl:schema:xsd:SignatureAggregateComponents-2"" xmlns:sig=""urn:oasis:names:specification:ubl:schema:xsd:CommonSignatureComponents-2""")
                sXML.Append(" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xsi:schemaLocation=""urn:oasis:names:specification:ubl:schema:xsd:Invoice-2 ../xsd/ubl/maindoc/UBL-CreditNote-2.1.xsd"">")
            End If
            ' UBLExtensions is opened for every bill. It holds the optional HRFISK20Data extension
            ' and the signature extension written after it.
            sXML.Append("<ext:UBLExtensions>")


            ' HRFISK20Data is written when the company uses cash accounting
            ' (FIN_IS_OBRACUN_PO_NAPLATI), or the bill has PNP rows, a PN or PP amount, exemption
            ' rows, or is a margin bill. A bill with only VAT lines and none of these gets no such
            ' extension.
            If G_Postavke_DB.FIN_IS_OBRACUN_PO_NAPLATI Or (PNP_DTable.Rows.Count > 0 Or PN_IZNOS <> 0 Or PP_IZNOS <> 0) Or OSLOBODJENJA_DTable.Rows.Count > 0 Or Me.BL_IS_PP_MARZA Then

                sXML.Append("<ext:UBLExtension>")
                sXML.Append(" <ext:ExtensionContent>")

                ' The prefix hrextac is declared again on this element with the URI shown, so this
                ' element and its children resolve hrextac to that URI rather than to the one on
                ' the root.
                sXML.Append("<hrextac:HRFISK20Data xmlns:hrextac=""urn:mfin.gov.hr:schema:xsd:HRExtensionAggregateComponents-1"">")

                ' Cash accounting adds only this text note. With nothing else set, the extension
                ' holds just the note, because the inner block below is skipped.
                If G_Postavke_DB.FIN_IS_OBRACUN_PO_NAPLATI Then
                    sXML.Append("<hrextac:HRObracunPDVPoNaplati>Obračun po naplaćenoj naknadi</hrextac:HRObracunPDVPoNaplati>")
                End If

                'TAX MORA SADRŽATI UKUPNO PDV, ZATIM SVAKI POREZ NA POJEDINAČNOJ RAZINI

                ' u ovom slucaju nemamo pdv
                If Me.BL_IS_PP_MARZA Then
                    ' These assignments write back to the bill. For a margin bill PDV becomes 0
                    ' and PRICE becomes Fisk_total - PP_IZNOS, e.g. 1200 - 200 = 1000, and every
                    ' later section uses these values.
                    PDV = 0
                    PRICE = Fisk_total - PP_IZNOS
                End If

                ' Same test as the outer one without the cash-accounting flag, so HRTaxTotal and
                ' HRLegalMonetaryTotal appear only for bills with PNP, PN, PP, exemptions or a
                ' margin.
                If PNP_DTable.Rows.Count > 0 Or PN_IZNOS <> 0 Or PP_IZNOS <> 0 Or OSLOBODJENJA_DTable.Rows.Count > 0 Or Me.BL_IS_PP_MARZA Then

                    '-------------UKUPNI IZNOS I OBRACUN OSTALIH POREZA -----------------------
                    sXML.Append(" <hrextac:HRTaxTotal>")
                    ' Total tax is the bill's PDV plus the advance PDV, e.g. 25 + 5 gives 30,
                    ' formatted by DoubleToStringDot.
                    sXML.Append(" <cbc:TaxAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & DoubleToStringDot(PDV + avans_PDV_ukupno) & "</cbc:TaxAmount>")


                    ' PDV rows are counted after the recalculation. With zero rows the S subtotals
                    ' are skipped and MODIFIKATOR stays 0.
                    BROJ_RAZLICITIH_POREZA = Me.PDV_DTable.Rows.Count

                    ' Margin bills skip the VAT subtotals and instead get the single HR:O margin
                    ' subtotal further down.
                    If Me.BL_IS_PP_MARZA = False Then

                        'TAX SUBTOTAL S OBZIROM NA POREZ 
                        'PDV SUBTOTAL

                        If BROJ_RAZLICITIH_POREZA <> 0 Then

                            ' Row 0's rate is read first only to spot the case of a single
                            ' zero-rate row.
                            Dim POSTOTAK_POREZA As Double = GetValue(PDV_DTable.Rows(0), "PDV_postotak")

                            ' A bill whose only PDV row is at 0% writes no S subtotal; that row's
                            ' base becomes MODIFIKATOR for the exemption block.
                            If BROJ_RAZLICITIH_POREZA = 1 And POSTOTAK_POREZA = 0 Then

                                If POSTOTAK_POREZA = 0 Then MODIFIKATOR = GetValue(PDV_DTable.Rows(0), "PDV_osnovica")


                            Else

                                Dim OSNOVICA As Double
                                Dim IZNOS_POREZA As Double

                                ' With several rows, or one nonzero rate, each nonzero rate gives
                                ' one S subtotal and each zero rate sets MODIFIKATOR. Example:
                                ' rows 25% (base 100, tax 25) and 0% (base 40) give one subtotal
                                ' and MODIFIKATOR 40.
                                For i = 0 To BROJ_RAZLICITIH_POREZA - 1

                                    POSTOTAK_POREZA = GetValue(PDV_DTable.Rows(i), "PDV_postotak")
                                    OSNOVICA = GetValue(PDV_DTable.Rows(i), "PDV_osnovica")
                                    IZNOS_POREZA = GetValue(PDV_DTable.Rows(i), "PDV_iznos")

                                    If POSTOTAK_POREZA = 0 Then
                                        MODIFIKATOR = OSNOVICA
                                    Else
                                        'PDV

                                        sXML.Append("    <hrextac:HRTaxSubtotal>")
                                        sXML.Append("     <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(OSNOVICA) & "</cbc:TaxableAmount> ")
                                        sXML.Append("     <cbc:TaxAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(IZNOS_POREZA) & "</cbc:TaxAmount>")
                                        sXML.Append("      <hrextac:HRTaxCategory> ")
                                        sXML.Append("          <cbc:ID>S</cbc:ID>")
                                        ' The name uses ToString with the current culture, while
                                        ' Percent uses DoubleToStringDot. A rate of 13 gives the
                                        ' name HR:PDV13.
                                        sXML.Append("          <cbc:Name>HR:PDV" & POSTOTAK_POREZA.ToString & "</cbc:Name>")
                                        sXML.Append("          <cbc:Percent>" & DoubleToStringDot(POSTOTAK_POREZA) & "</cbc:Percent>")
                                        sXML.Append("          <hrextac:HRTaxScheme> ")
                                        sXML.Append("             <cbc:ID>VAT</cbc:ID> ")

                                        sXML.Append("         </hrextac:HRTaxScheme>")
                                        sXML.Append("        </hrextac:HRTaxCategory>")
                                        sXML.Append("  </hrextac:HRTaxSubtotal>")

                                    End If

                                Next


                            End If
                        End If


                        'OSLOBODJENO PDV-a
                        If MODIFIKATOR <> 0 And G_Postavke_DB.FIN_IS_IN_PDV = True Then


                            ' Reached only when a zero-rate base exists and the company is in VAT.
                            ' If IsOslobodjeno() is False, the category follows BS_ID(): 8 writes
                            ' AE, 10 or 11 writes K, 16 writes G, and any other value writes one E
                            ' subtotal per exemption row. Otherwise the rows of
                            ' OSLOBODJENJA_DTable are written in the branch further down.
                            If IsOslobodjeno() = False Then


                                ' The AE, K and G subtotals all carry MODIFIKATOR as base and a
                                ' fixed tax of 0.
                                If Me.BS_ID() = 8 Then
                                    '   Prijenos porezne obveze ('Reverse charge')

                                    sXML.Append("  <hrextac:HRTaxSubtotal>")
                                    sXML.Append("    <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & Get_String_Double_WebService(MODIFIKATOR) & "</cbc:TaxableAmount> ")
                                    sXML.Append("    <cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount> ")
                                    sXML.Append("    <hrextac:HRTaxCategory> ")
                                    sXML.Append("        <cbc:ID>AE</cbc:ID> ")
                                    sXML.Append("        <cbc:Name>HR:AE</cbc:Name> ")
                                    sXML.Append("        <cbc:Percent>0</cbc:Percent> ")
                                    sXML.Append("        <cbc:TaxExemptionReason>Prijenos porezne obveze ('Reverse charge')</cbc:TaxExemptionReason> ")
                                    sXML.Append("        <hrextac:HRTaxScheme> ")
                                    sXML.Append("             <cbc:ID>VAT</cbc:ID> ")
                                    sXML.Append("        </hrextac:HRTaxScheme>")
                                    sXML.Append("     </hrextac:HRTaxCategory>")
                                    sXML.Append(" </hrextac:HRTaxSubtotal>")

                                ElseIf Me.BS_ID() = 10 Or Me.BS_ID() = 11 Then

                                    'Isporuka unutar EU
                                    sXML.Append("  <hrextac:HRTaxSubtotal>")
                                    sXML.Append("    <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & Get_String_Double_WebService(MODIFIKATOR) & "</cbc:TaxableAmount> ")
                                    sXML.Append("    <cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount> ")
                                    sXML.Append("    <hrextac:HRTaxCategory> ")
                                    sXML.Append("        <cbc:ID>K</cbc:ID> ")
                                    sXML.Append("        <cbc:Name>HR:K</cbc:Name> ")
                                    sXML.Append("        <cbc:Percent>0</cbc:Percent> ")
                                    sXML.Append("        <cbc:TaxExemptionReason>Oslobođeno PDV-a uslijed isporuke unutar EU</cbc:TaxExemptionReason> ")
                                    sXML.Append("        <hrextac:HRTaxScheme> ")
                                    sXML.Append("             <cbc:ID>VAT</cbc:ID> ")
                                    sXML.Append("        </hrextac:HRTaxScheme>")
                                    sXML.Append("     </hrextac:HRTaxCategory>")
                                    sXML.Append(" </hrextac:HRTaxSubtotal>")

                                ElseIf Me.BS_ID() = 16 Then


                                    'Izvoz
                                    sXML.Append("  <hrextac:HRTaxSubtotal>")
                                    sXML.Append("    <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & Get_String_Double_WebService(MODIFIKATOR) & "</cbc:TaxableAmount> ")
                                    sXML.Append("    <cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount> ")
                                    sXML.Append("    <hrextac:HRTaxCategory> ")
                                    sXML.Append("        <cbc:ID>G</cbc:ID> ")
                                    sXML.Append("        <cbc:Name>HR:G</cbc:Name> ")
                                    sXML.Append("        <cbc:Percent>0</cbc:Percent> ")
                                    sXML.Append("        <cbc:TaxExemptionReason>Oslobođeno PDV-a uslijed izvoza</cbc:TaxExemptionReason> ")
                                    sXML.Append("        <hrextac:HRTaxScheme> ")
                                    sXML.Append("             <cbc:ID>VAT</cbc:ID> ")
                                    sXML.Append("        </hrextac:HRTaxScheme>")
                                    sXML.Append("     </hrextac:HRTaxCategory>")
                                    sXML.Append(" </hrextac:HRTaxSubtotal>")
                                Else


                                    'OSTALA OSLOBODJENJA
                                    For i = 0 To OSLOBODJENJA_DTable.Rows.Count - 1

                                        ' Each exemption row gives its own E subtotal, with
                                        ' OSL_osnovica as base and OSL_desc as reason. An empty
                                        ' table writes nothing in this case.
                                        sXML.Append(" <hrextac:HRTaxSubtotal>")
                                        sXML.Append("    <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & Get_String_Double_WebService(GetValue(OSLOBODJENJA_DTable.Rows(i), "OSL_osnovica")) & "</cbc:TaxableAmount> ")
                                        sXML.Append("    <cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount>")
                                        sXML.Append("    <hrextac:HRTaxCategory>")
                                        sXML.Append("        <cbc:ID>E</cbc:ID> ")
                                        sXML.Append("        <cbc:Name>HR:E</cbc:Name>")
                                        sXML.Append("        <cbc:Percent>0</cbc:Percent> ")
                                        sXML.Append("        <cbc:TaxExemptionReason>" & GetStringValue(OSLOBODJENJA_DTable.Rows(i), "OSL_desc") & "</cbc:TaxExemptionReason> ")
                                        sXML.Append("        <hrextac:HRTaxScheme> ")
                                        sXML.Append("            <cbc:ID>VAT</cbc:ID> ")
                                        sXML.Append("        </hrextac:HRTaxScheme>")
                                        sXML.Append("    </hrextac:HRTaxCategory>")
                                        sXML.Append(" </hrextac:HRTaxSubtotal>")

                                    Next i

                                End If
                            Else


                                'OSLOBODJENO
                                For i = 0 To OSLOBODJENJA_DTable.Rows.Count - 1

                                    ' Pass-through rows (TAX_IS_PROLAZNA_STAVKA True) get category
                                    ' O named HR:N, and their base is added to
                                    ' IZNOS_PROLAZNE_STAVKE. Other rows get category E.
                                    If GetValue(OSLOBODJENJA_DTable.Rows(i), "TAX_IS_PROLAZNA_STAVKA") = True Then

                                        ' Example: pass-through bases 30 and 20 make
                                        ' IZNOS_PROLAZNE_STAVKE 50. That amount is later taken out
                                        ' of the line totals and put into the out-of-scope and
                                        ' charge totals.
                                        IZNOS_PROLAZNE_STAVKE += GetValue(OSLOBODJENJA_DTable.Rows(i), "OSL_osnovica")

                                        sXML.Append(" <hrextac:HRTaxSubtotal>")
                                        sXML.Append("    <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & Get_String_Double_WebService(GetValue(OSLOBODJENJA_DTable.Rows(i), "OSL_osnovica")) & "</cbc:TaxableAmount> ")
                                        sXML.Append("    <cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount>")
                                        sXML.Append("    <hrextac:HRTaxCategory>")
                                        sXML.Append("        <cbc:ID>O</cbc:ID> ")
                                        sXML.Append("        <cbc:Name>HR:N</cbc:Name>")
                                        sXML.Append("        <cbc:Percent>0</cbc:Percent> ")
                                        sXML.Append("        <cbc:TaxExemptionReason>" & GetStringValue(OSLOBODJENJA_DTable.Rows(i), "OSL_desc") & "</cbc:TaxExemptionReason> ")
                                        sXML.Append("        <hrextac:HRTaxScheme> ")
                                        sXML.Append("            <cbc:ID>VAT</cbc:ID> ")
                                        sXML.Append("        </hrextac:HRTaxScheme>")
                                        sXML.Append("    </hrextac:HRTaxCategory>")
                                        sXML.Append(" </hrextac:HRTaxSubtotal>")


                                    Else


                                        Dim OSL_osnovica As Double = GetValue(OSLOBODJENJA_DTable.Rows(i), "OSL_osnovica")

                                        ' Only the ordinary exempt base is negated for BS_ID() 19,
                                        ' so 80 is written as -80.
                                        If BS_ID() = 19 Then
                                            OSL_osnovica = -OSL_osnovica
                                        End If

                                        sXML.Append(" <hrextac:HRTaxSubtotal>")
                                        sXML.Append("    <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & Get_String_Double_WebService(OSL_osnovica) & "</cbc:TaxableAmount> ")
                                        sXML.Append("    <cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount>")
                                        sXML.Append("    <hrextac:HRTaxCategory>")
                                        sXML.Append("        <cbc:ID>E</cbc:ID> ")
                                        sXML.Append("        <cbc:Name>HR:E</cbc:Name>")
                                        sXML.Append("        <cbc:Percent>0</cbc:Percent> ")
                                        sXML.Append("        <cbc:TaxExemptionReason>" & GetStringValue(OSLOBODJENJA_DTable.Rows(i), "OSL_desc") & "</cbc:TaxExemptionReason> ")
                                        sXML.Append("        <hrextac:HRTaxScheme> ")
                                        sXML.Append("            <cbc:ID>VAT</cbc:ID> ")
                                        sXML.Append("        </hrextac:HRTaxScheme>")
                                        sXML.Append("    </hrextac:HRTaxCategory>")
                                        sXML.Append(" </hrextac:HRTaxSubtotal>")

                                    End If
                                Next i
                            End If

                        Else


                            'NIJE U PDV sustavu

                            If G_Postavke_DB.FIN_IS_IN_PDV = False Then

                                ' Runs whenever the company is not in VAT, whatever MODIFIKATOR
                                ' holds, so a MODIFIKATOR of 0 writes a zero base. The base is
                                ' negated for BS_ID() 19, and the reason is the
                                ' FIN_NOT_IN_PDV_TEXT setting.
                                Dim n As Double = MODIFIKATOR

                                If BS_ID() = 19 Then
                                    n = -n
                                End If

                                sXML.Append(" <hrextac:HRTaxSubtotal>")
                                sXML.Append("    <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & Get_String_Double_WebService(n) & "</cbc:TaxableAmount> ")
                                sXML.Append("    <cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount> ")
                                sXML.Append("    <hrextac:HRTaxCategory> ")
                                sXML.Append("        <cbc:ID>E</cbc:ID> ")
                                sXML.Append("        <cbc:Name>HR:E</cbc:Name> ")
                                sXML.Append("        <cbc:Percent>0</cbc:Percent> ")
                                sXML.Append("        <cbc:TaxExemptionReason>" & G_Postavke_DB.FIN_NOT_IN_PDV_TEXT & "</cbc:TaxExemptionReason> ")
                                sXML.Append("        <hrextac:HRTaxScheme> ")
                                sXML.Append("            <cbc:ID>VAT</cbc:ID> ")
                                sXML.Append("        </hrextac:HRTaxScheme>")
                                sXML.Append("     </hrextac:HRTaxCategory>")
                                sXML.Append(" </hrextac:HRTaxSubtotal>")

                            End If


                        End If

                    End If


                    'POREZ NA TVRTKU OSTALI BROJ RAZLICITIH POREZA POREZ PO STAVKAMA
                    BROJ_RAZLICITIH_POREZA = Me.PNP_DTable.Rows.Count

                    ' Sum of PNP amounts for the out-of-scope total below. It stays 0 when
                    ' PNP_DTable is empty.
                    Dim sum_PNP As Double = 0
                    If BROJ_RAZLICITIH_POREZA <> 0 Then

                        'POSTOJI PNP

                        Dim OSNOVICA As Double
                        Dim IZNOS_POREZA As Double

                        IZNOS_POREZA = 0


                        'pojedinacna stavka:
                        For i = 0 To BROJ_RAZLICITIH_POREZA - 1

                            ' Each PNP row is read by column name through
                            ' DB_Database_To_App_GetDouble and yields one HR:PP subtotal with
                            ' scheme LOC and zero tax.
                            OSNOVICA = DB_Database_To_App_GetDouble(PNP_DTable.Rows(i)("PNP_osnovica"))
                            IZNOS_POREZA = DB_Database_To_App_GetDouble(PNP_DTable.Rows(i)("PNP_iznos"))


                            ' Example: PNP amounts of 3 and 1.5 give sum_PNP 4.5.
                            sum_PNP += IZNOS_POREZA

                            sXML.Append("    <hrextac:HRTaxSubtotal>")
                            sXML.Append("     <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(IZNOS_POREZA) & "</cbc:TaxableAmount> ")
                            sXML.Append("     <cbc:TaxAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(0) & "</cbc:TaxAmount>")
                            sXML.Append("      <hrextac:HRTaxCategory> ")
                            sXML.Append("          <cbc:ID>O</cbc:ID>")
                            sXML.Append("          <cbc:Name>HR:PP</cbc:Name>")
                            sXML.Append("          <cbc:Percent>0</cbc:Percent>")
                            sXML.Append("          <cbc:TaxExemptionReason>Posebni porez na potrošnju u ugostiteljstvu</cbc:TaxExemptionReason>")
                            sXML.Append("          <hrextac:HRTaxScheme> ")
                            sXML.Append("             <cbc:ID>LOC</cbc:ID> ")
                            sXML.Append("         </hrextac:HRTaxScheme>")
                            sXML.Append("        </hrextac:HRTaxCategory>")
                            sXML.Append("  </hrextac:HRTaxSubtotal>")

                        Next i


                    End If


                    ' PN is written only when nonzero, as category O with scheme OTH and zero tax.
                    If PN_IZNOS <> 0 Then

                        'POREZ NA POVRATNU NAKNADU
                        sXML.Append("    <hrextac:HRTaxSubtotal>")
                        sXML.Append("     <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(PN_IZNOS) & "</cbc:TaxableAmount> ")
                        sXML.Append("     <cbc:TaxAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(0) & "</cbc:TaxAmount>")
                        sXML.Append("      <hrextac:HRTaxCategory> ")
                        sXML.Append("          <cbc:ID>O</cbc:ID>")
                        sXML.Append("          <cbc:Name>HR:POVNAK</cbc:Name>")
                        sXML.Append("          <cbc:Percent>" & DoubleToStringDot(0) & "</cbc:Percent>")
                        sXML.Append("          <cbc:TaxExemptionReason>Povratna naknada ne podliježe oporezivanju po čl. 33. stavak 3 Zakona o PDV-u</cbc:TaxExemptionReason>")
                        sXML.Append("          <hrextac:HRTaxScheme> ")
                        sXML.Append("             <cbc:ID>OTH</cbc:ID> ")
                        sXML.Append("         </hrextac:HRTaxScheme>")
                        sXML.Append("        </hrextac:HRTaxCategory>")
                        sXML.Append("  </hrextac:HRTaxSubtotal>")

                    End If

                    ' PP is written only when nonzero, as category O with scheme CAR and zero tax.
                    If PP_IZNOS <> 0 Then

                        'PPMV
                        sXML.Append("    <hrextac:HRTaxSubtotal>")
                        sXML.Append("     <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(PP_IZNOS) & "</cbc:TaxableAmount> ")
                        sXML.Append("     <cbc:TaxAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(0) & "</cbc:TaxAmount>")
                        sXML.Append("      <hrextac:HRTaxCategory> ")
                        sXML.Append("          <cbc:ID>O</cbc:ID>")
                        sXML.Append("          <cbc:Name>HR:PPMV</cbc:Name>")
                        sXML.Append("          <cbc:Percent>" & DoubleToStringDot(0) & "</cbc:Percent>")
                        sXML.Append("          <cbc:TaxExemptionReason>Posebni porez na motorna vozila (PPMV)</cbc:TaxExemptionReason>")
                        sXML.Append("          <hrextac:HRTaxScheme> ")
                        sXML.Append("             <cbc:ID>CAR</cbc:ID> ")
                        sXML.Append("         </hrextac:HRTaxScheme>")
                        sXML.Append("        </hrextac:HRTaxCategory>")
                        sXML.Append("  </hrextac:HRTaxSubtotal>")

                    End If

                    '--------------------------------
                    Dim izn_pp As Double = 0

                    ' For margin bills PRICE, already reduced to Fisk_total - PP_IZNOS, is the
                    ' base of an O subtotal. izn_pp copies it, so the totals below move that
                    ' amount out of TaxExclusiveAmount and into OutOfScopeOfVATAmount.
                    If Me.BL_IS_PP_MARZA Then

                        'POREZ PP MARZA

                        sXML.Append("    <hrextac:HRTaxSubtotal>")
                        sXML.Append("     <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(PRICE) & "</cbc:TaxableAmount> ")
                        sXML.Append("     <cbc:TaxAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(0) & "</cbc:TaxAmount>")
                        sXML.Append("      <hrextac:HRTaxCategory> ")
                        sXML.Append("          <cbc:ID>O</cbc:ID>")
                        sXML.Append("          <cbc:Name>HR:O</cbc:Name>")
                        sXML.Append("          <cbc:Percent>" & DoubleToStringDot(0) & "</cbc:Percent>")
                        sXML.Append("          <cbc:TaxExemptionReason>" & G_Postavke_DB.SYS_PP_MARZA_DEFAULT_DESC & "</cbc:TaxExemptionReason>")
                        sXML.Append("          <hrextac:HRTaxScheme> ")
                        sXML.Append("             <cbc:ID>VAT</cbc:ID> ")
                        sXML.Append("         </hrextac:HRTaxScheme>")
                        sXML.Append("        </hrextac:HRTaxCategory>")
                        sXML.Append("  </hrextac:HRTaxSubtotal>")
                        izn_pp = PRICE

                    End If

                    sXML.Append(" </hrextac:HRTaxTotal>")
                    '--------------------------------
                    'UKUPNI IZNOS
                    sXML.Append("<hrextac:HRLegalMonetaryTotal>")
                    Dim VALUE As Double
                    ' Example without advances: PRICE 1000 and pass-through 50 give 950. For a
                    ' margin bill without advances izn_pp equals PRICE, so the value is 0. The
                    ' result is negated for BS_ID() 19.
                    VALUE = PRICE - IZNOS_PROLAZNE_STAVKE + avans_osnovica_ukupno - avans_PDV_ukupno - izn_pp
                    If BS_ID() = 19 Then
                        VALUE = -VALUE
                    End If

                    sXML.Append("<cbc:TaxExclusiveAmount currencyID=""EUR"">" & Get_String_Double_WebService(VALUE) & "</cbc:TaxExclusiveAmount>")

                    ' The out-of-scope amount collects PP, PN, PNP, the margin base and the
                    ' pass-through bases, e.g. PP 200, PN 0.5 and PNP 4.5 give 205. It is negated
                    ' for BS_ID() 19.
                    VALUE = PP_IZNOS + PN_IZNOS + sum_PNP + izn_pp + IZNOS_PROLAZNE_STAVKE
                    If BS_ID() = 19 Then
                        VALUE = -VALUE
                    End If
                    sXML.Append("<hrextac:OutOfScopeOfVATAmount currencyID=""EUR"">" & Get_String_Double_WebService(VALUE) & "</hrextac:OutOfScopeOfVATAmount>")

                    sXML.Append("</hrextac:HRLegalMonetaryTotal>")

                End If

                sXML.Append("</hrextac:HRFISK20Data>")
                sXML.Append(" </ext:ExtensionContent>")
                sXML.Append("</ext:UBLExtension>")

            End If


            ' Written for every bill after the optional HRFISK20Data extension, holding an empty
            ' SignatureInformation element.
            sXML.Append("<ext:UBLExtension>")
            sXML.Append("<ext:ExtensionContent>")
            sXML.Append("<sig:UBLDocumentSignatures>")
            sXML.Append(" <sac:SignatureInformation/>")
            sXML.Append("</sig:UBLDocumentSignatures>")
            sXML.Append("</ext:ExtensionContent>")
            sXML.Append("</ext:UBLExtension>")

            sXML.Append("</ext:UBLExtensions>")
            ' Fixed customization identifier naming the specifications the document declares it
            ' follows.
            sXML.Append("<cbc:CustomizationID>urn:cen.eu:en16931:2017#compliant#urn:mfin.gov.hr:cius-2025:1.0#conformant#urn:mfin.gov.hr:ext-2025:1.0</cbc:CustomizationID>")
            ' ProfileID carries the process checked above, which is "P4" for advance bills.
            sXML.Append("<cbc:ProfileID>" & Me.BL_FISK2_PROCES & "</cbc:ProfileID>")

            ' The bill number is reused as the PDF attachment ID and file name and in the payment
            ' note.
            sXML.Append("<cbc:ID>" & BROJRACUNA.ToString & "</cbc:ID>")
            ' CopyIndicator is written only when BL_FISK2_ID is already set; otherwise the element
            ' is left out.
            If BL_FISK2_ID.Trim <> "" Then
                sXML.Append("<cbc:CopyIndicator>true</cbc:CopyIndicator>")
            End If


            ' Date and time both come from DATE_DOCUMENT, as yyyy-MM-dd and HH:mm:ss; HH gives
            ' 24-hour time.
            sXML.Append("<cbc:IssueDate>" & Format(DATE_DOCUMENT, "yyyy-MM-dd") & "</cbc:IssueDate>")
            sXML.Append("<cbc:IssueTime>" & Format(DATE_DOCUMENT, "HH:mm:ss") & "</cbc:IssueTime>")

            ' Credit notes get type code 381 and no due date. Invoices get a DueDate from
            ' DATE_VALUTA and type code 386 when BILL_TYPE_ID is 2, else 380. Type 5 therefore
            ' uses 380 although it also has process P4.
            If Me.BS_ID() = 19 Then
                sXML.Append("<cbc:CreditNoteTypeCode>381</cbc:CreditNoteTypeCode>")
            Else
                sXML.Append("<cbc:DueDate>" & Format(DATE_VALUTA, "yyyy-MM-dd") & "</cbc:DueDate>")
                If BILL_TYPE_ID = 2 Then
                    sXML.Append("<cbc:InvoiceTypeCode>386</cbc:InvoiceTypeCode>")
                Else
                    sXML.Append("<cbc:InvoiceTypeCode>380</cbc:InvoiceTypeCode>")
                End If
            End If

            ' DESCRIPTION is escaped when written, here and as the line name of an advance bill.
            If DESCRIPTION <> "" Then
                sXML.Append("<cbc:Note>" & System.Security.SecurityElement.Escape(DESCRIPTION) & "</cbc:Note>")
            End If
            sXML.Append("<cbc:DocumentCurrencyCode>" & G_Postavke_DB.BASE_VALUTA_ISO & "</cbc:DocumentCurrencyCode>")

            ' The bill's own partner order number wins, and the sales-order number is used only
            ' when the former is empty. Either value is escaped.
            If Me.BL_PARTNER_NARUDZBA_BR() <> "" Then
                sXML.Append("<cac:OrderReference>")
                sXML.Append("   <cbc:ID>" & System.Security.SecurityElement.Escape(Me.BL_PARTNER_NARUDZBA_BR()) & "</cbc:ID>")
                sXML.Append("</cac:OrderReference>  ")
            ElseIf Me.SO_PARTNER_NARUDZBA_BR() <> "" Then
                sXML.Append("<cac:OrderReference>")
                sXML.Append("   <cbc:ID>" & System.Security.SecurityElement.Escape(Me.SO_PARTNER_NARUDZBA_BR()) & "</cbc:ID>")
                sXML.Append("</cac:OrderReference>  ")
            End If

            'U SLUCAJU STORNIRANJA , TADA PISEMO I REFERENCU NA ORIGINALNI RACUN
            If BILL_TYPE_ID() = 2 And Fisk_total < 0 And BILLL_ID_STORNED > 0 Then

                ' Written only when BILL_TYPE_ID is 2, Fisk_total is negative and BILLL_ID_STORNED
                ' is positive. It points to the reversed bill through BILL_STORN_BILL_BROJ and
                ' BILL_STORN_BILL_DATE.
                sXML.Append("<cac:BillingReference>")
                sXML.Append("<cac:InvoiceDocumentReference>")
                sXML.Append("<cbc:ID>" & BILL_STORN_BILL_BROJ & "</cbc:ID>")
                sXML.Append(" <cbc:IssueDate>" & Format(BILL_STORN_BILL_DATE, "yyyy-MM-dd") & "</cbc:IssueDate>")
                sXML.Append("</cac:InvoiceDocumentReference>")
                sXML.Append("</cac:BillingReference>")

            End If

            ' Sum of BL_AVANS over the referenced advances. It enters only the invoice-side
            ' PrepaidAmount and PayableAmount.
            Dim iznos_avans As Double = 0

            If dtReferenceAvansi.Rows.Count > 0 Then

                ' One BillingReference is written per row of dtReferenceAvansi, with the label,
                ' the issue date and a text giving that advance's base, PDV and total. Example:
                ' two rows with BL_AVANS 125 and 62.5 make iznos_avans 187.5.
                For i = 0 To dtReferenceAvansi.Rows.Count - 1
                    sXML.Append("<cac:BillingReference>")
                    sXML.Append("<cac:InvoiceDocumentReference>")
                    sXML.Append("<cbc:ID>" & GetStringValue(dtReferenceAvansi.Rows(i), "BL_LABEL") & "</cbc:ID>")
                    sXML.Append("<cbc:IssueDate>" & Format(mod_Global.GetValue(dtReferenceAvansi.Rows(i), "BL_DATE_DOCUMENT"), "yyyy-MM-dd") & "</cbc:IssueDate>")
                    sXML.Append("<cbc:DocumentDescription> Plaćeno po računu za predujam: (" & GetStringValue(dtReferenceAvansi.Rows(i), "BL_LABEL") & ") Osnovica: " & mod_Global.DoubleToString(GetValue(dtReferenceAvansi.Rows(i), "BL_PRICE")) & "  EUR PDV: " & mod_Global.DoubleToString(GetValue(dtReferenceAvansi.Rows(i), "BL_PDV")) & "   EUR Ukupno predujam: " & mod_Global.DoubleToString(GetValue(dtReferenceAvansi.Rows(i), "BL_AVANS")) & "   EUR </cbc:DocumentDescription>")
                    sXML.Append("</cac:InvoiceDocumentReference>")
                    sXML.Append("</cac:BillingReference>")

                    iznos_avans += GetValue(dtReferenceAvansi.Rows(i), "BL_AVANS")
                Next i
            End If


            ' Despatch and contract references are trimmed and written only when non-empty.
            If BL_OTPREMNICA.Trim <> "" Then
                'DespatchDocumentReference
                sXML.Append(" <cac:DespatchDocumentReference>")
                sXML.Append(" <cbc:ID>" & Me.BL_OTPREMNICA.Trim & "</cbc:ID> ")
                sXML.Append(" </cac:DespatchDocumentReference>")
            End If

            If BL_UGOVOR.Trim <> "" Then


                sXML.Append(" <cac:ContractDocumentReference>")
                sXML.Append(" <cbc:ID>" & BL_UGOVOR.Trim & "</cbc:ID> ")
                sXML.Append(" </cac:ContractDocumentReference>")

            End If

            'PRILOG
            sXML.Append("<cac:AdditionalDocumentReference>")
            ' The bill's own PDF is attached for every bill. BILL_PDF_ConvertToBase64 supplies the
            ' content, and BROJRACUNA supplies the ID and the file name with ".pdf" added.
            sXML.Append(" <cbc:ID>" & BROJRACUNA & "</cbc:ID>")
            sXML.Append("<cbc:DocumentDescription>Račun</cbc:DocumentDescription>")
            sXML.Append(" <cac:Attachment> ")
            sXML.Append(" <cbc:EmbeddedDocumentBinaryObject mimeCode=""application/pdf"" filename=""" & BROJRACUNA & ".pdf"">" & BILL_PDF_ConvertToBase64())
            sXML.Append("</cbc:EmbeddedDocumentBinaryObject>")
            sXML.Append("</cac:Attachment> ")
            sXML.Append("</cac:AdditionalDocumentReference>")

            'PRILOZI
            If Not m_ATTACHMENT_DATA Is Nothing Then

                ' Each extra attachment row supplies NAME, used as ID, description and file name
                ' with ".pdf" added, and DATA, appended as is. The binary element takes base64
                ' text, so DATA must already be encoded.
                For i = 0 To m_ATTACHMENT_DATA.Rows.Count - 1

                    sXML.Append("<cac:AdditionalDocumentReference>")
                    sXML.Append(" <cbc:ID>" + m_ATTACHMENT_DATA.Rows(i).Item("NAME") + "</cbc:ID>")
                    sXML.Append("<cbc:DocumentDescription>" + m_ATTACHMENT_DATA.Rows(i).Item("NAME") + "</cbc:DocumentDescription>")
                    sXML.Append(" <cac:Attachment> ")
                    sXML.Append(" <cbc:EmbeddedDocumentBinaryObject mimeCode=""application/pdf"" filename=""" & ("" + m_ATTACHMENT_DATA.Rows(i).Item("NAME") + ".pdf") & """" & ">" + m_ATTACHMENT_DATA.Rows(i).Item("DATA"))
                    sXML.Append("</cbc:EmbeddedDocumentBinaryObject>")
                    sXML.Append("</cac:Attachment> ")
                    sXML.Append("</cac:AdditionalDocumentReference>")

                Next i

            End If


            ' Seller data come from the settings company, not from the bill's partner. Its name
            ' and legal form are cleaned with RemoveIllegalXMLCharacters.
            sXML.Append("<cac:AccountingSupplierParty>")

            sXML.Append("    <cac:Party>")
            ' EndpointID holds the bare OIB, while PartyIdentification prefixes it with "9934:".
            sXML.Append("    <cbc:EndpointID schemeID = ""9934"" >" & G_Postavke_DB.COMPANY.OIB & "</cbc:EndpointID>")
            sXML.Append("    <cac:PartyIdentification>")
            sXML.Append("    <cbc:ID>9934:" & G_Postavke_DB.COMPANY.OIB & "</cbc:ID>")
            sXML.Append("    </cac:PartyIdentification>")
            sXML.Append("    <cac:PartyName>")
            sXML.Append("        <cbc:Name>" & RemoveIllegalXMLCharacters(G_Postavke_DB.COMPANY.CompanyName) & "</cbc:Name>")
            sXML.Append("    </cac:PartyName>")
            sXML.Append("    <cac:PostalAddress>")
            sXML.Append("   <cbc:StreetName>" & G_Postavke_DB.COMPANY.ADDRES_STREET & "</cbc:StreetName>")
            sXML.Append("   <cbc:CityName>" & G_Postavke_DB.COMPANY.ADDRESS_CITY & "</cbc:CityName>")
            sXML.Append("   <cbc:PostalZone>" & G_Postavke_DB.COMPANY.ADDRES_POSTALCODE & "</cbc:PostalZone>")
            sXML.Append("   <cac:AddressLine>")
            ' The address line joins the parts as "street, postcode city".
            sXML.Append("        <cbc:Line>" & G_Postavke_DB.COMPANY.ADDRES_STREET & ", " & G_Postavke_DB.COMPANY.ADDRES_POSTALCODE & " " & G_Postavke_DB.COMPANY.ADDRESS_CITY & "</cbc:Line>")
            sXML.Append("   </cac:AddressLine>")
            sXML.Append("   <cac:Country>")
            sXML.Append("    <cbc:IdentificationCode>" & sCOMPANY_COUNTRY_SIFRA & "</cbc:IdentificationCode>")
            sXML.Append("   </cac:Country>")
            sXML.Append(" </cac:PostalAddress>")

            ' Margin bills omit the seller PartyTaxScheme. Otherwise a company in VAT writes the
            ' country code followed by the OIB with scheme VAT, and one outside VAT writes the
            ' bare OIB with scheme FRE.
            If Not Me.BL_IS_PP_MARZA() Then

                sXML.Append("<cac:PartyTaxScheme>")

                If G_Postavke_DB.FIN_IS_IN_PDV Then
                    sXML.Append(" <cbc:CompanyID>" & sCOMPANY_COUNTRY_SIFRA & G_Postavke_DB.COMPANY.OIB & "</cbc:CompanyID> ")
                Else
                    sXML.Append(" <cbc:CompanyID>" & G_Postavke_DB.COMPANY.OIB & "</cbc:CompanyID> ")
                End If

                sXML.Append(" <cac:TaxScheme> ")
                If G_Postavke_DB.FIN_IS_IN_PDV Then
                    sXML.Append(" <cbc:ID>VAT</cbc:ID> ")
                Else
                    sXML.Append(" <cbc:ID>FRE</cbc:ID> ")
                End If

                sXML.Append("</cac:TaxScheme>")
                sXML.Append("</cac:PartyTaxScheme>")

            End If


            sXML.Append("    <cac:PartyLegalEntity>")
            sXML.Append("        <cbc:RegistrationName>" & RemoveIllegalXMLCharacters(G_Postavke_DB.COMPANY.CompanyName) & "</cbc:RegistrationName>")
            sXML.Append("        <cbc:CompanyID>" & G_Postavke_DB.COMPANY.OIB & "</cbc:CompanyID>")
            ' Legal form is added only when COMPANY_DATA_B2 is not empty.
            If G_Postavke_DB.COMPANY_DATA_B2 <> "" Then
                sXML.Append("    <cbc:CompanyLegalForm>" & RemoveIllegalXMLCharacters(G_Postavke_DB.COMPANY_DATA_B2) & "</cbc:CompanyLegalForm>")
            End If
            sXML.Append("    </cac:PartyLegalEntity>")

            sXML.Append("    <cac:Contact>")
            ' The seller contact uses the bill's USER_FACTURED fields, and the email element is
            ' skipped when USER_FACTURED_MAIL is empty.
            sXML.Append("        <cbc:Name>" & Me.USER_FACTURED & "</cbc:Name>")
            If USER_FACTURED_MAIL <> "" Then
                sXML.Append("    <cbc:ElectronicMail>" & USER_FACTURED_MAIL & "</cbc:ElectronicMail>")
            End If
            sXML.Append("    </cac:Contact>")

            sXML.Append("</cac:Party>")
            ' SellerContact sits outside Party and carries USER_FACTURED_OIB and
            ' USER_FACTURED_OZNAKA.
            sXML.Append("    <cac:SellerContact>")
            sXML.Append("        <cbc:ID>" & Me.USER_FACTURED_OIB & "</cbc:ID>")
            sXML.Append("        <cbc:Name>" & Me.USER_FACTURED_OZNAKA & "</cbc:Name>")
            sXML.Append("        </cac:SellerContact>")
            sXML.Append("    </cac:AccountingSupplierParty>")


            sXML.Append("    <cac:AccountingCustomerParty>")
            sXML.Append("    <cac:Party>")

            ' Buyer EndpointID is the bare sOIB, which was checked to be non-empty above.
            sXML.Append("        <cbc:EndpointID schemeID = ""9934"" >" & sOIB & "</cbc:EndpointID>")

            ' Without a business-unit code the ID is "9934:" plus the OIB. With a code U it
            ' becomes "9934:" + OIB + "::HR99:" + U.
            If COMPANY_SIFRA_POSLOVNE_JEDINICE = "" Then
                sXML.Append("        <cac:PartyIdentification>")
                sXML.Append("        <cbc:ID>9934:" & sOIB & "</cbc:ID>")
                sXML.Append("        </cac:PartyIdentification>")
            Else
                sXML.Append("        <cac:PartyIdentification>")
                sXML.Append("            <cbc:ID>9934:" & sOIB & "::HR99:" & COMPANY_SIFRA_POSLOVNE_JEDINICE & "</cbc:ID>")
                sXML.Append("        </cac:PartyIdentification>")
            End If

            sXML.Append("    <cac:PartyName>")
            ' Party name and registration name are the same value: the company name, or the
            ' contact's full name.
            sXML.Append("       <cbc:Name>" & sNAME & "</cbc:Name>")
            sXML.Append("   </cac:PartyName>")
            sXML.Append("    <cac:PostalAddress>")
            sXML.Append("    <cbc:StreetName>" & sSTREET & "</cbc:StreetName>")
            sXML.Append("   <cbc:CityName>" & sTOWN & "</cbc:CityName>")
            sXML.Append("   <cbc:PostalZone>" & sZIP & "</cbc:PostalZone>")
            sXML.Append("   <cac:AddressLine>")
            sXML.Append("        <cbc:Line>" & sSTREET & ", " & sZIP & " " & sTOWN & "</cbc:Line>")
            sXML.Append("   </cac:AddressLine>")
            sXML.Append("   <cac:Country>")
            sXML.Append("   <cbc:IdentificationCode>" & sCOUNTRY_SIFRA & "</cbc:IdentificationCode>")
            sXML.Append("   </cac:Country>")
            sXML.Append("    </cac:PostalAddress>")

            ' Buyer PartyTaxScheme is skipped for margin bills. Otherwise CompanyID is the buyer
            ' country code followed by sOIB.
            If Not Me.BL_IS_PP_MARZA Then
                sXML.Append("<cac:PartyTaxScheme>")
                sXML.Append("    <cbc:CompanyID>" & sCOUNTRY_SIFRA & sOIB & "</cbc:CompanyID> ")
                sXML.Append("    <cac:TaxScheme> ")

                If G_Postavke_DB.FIN_IS_IN_PDV Then
                    sXML.Append(" <cbc:ID>VAT</cbc:ID> ")
                Else
                    sXML.Append(" <cbc:ID>VAT</cbc:ID> ")
                End If

                sXML.Append("</cac:TaxScheme>")
                sXML.Append("</cac:PartyTaxScheme>")
            End If


            ' ili CONTACT
            sXML.Append(" <cac:PartyLegalEntity>")
            ' PartyLegalEntity is written for companies and contacts alike, with the same name and
            ' OIB.
            sXML.Append("    <cbc:RegistrationName>" & sNAME & "</cbc:RegistrationName>")
            sXML.Append("    <cbc:CompanyID>" & sOIB & "</cbc:CompanyID>")
            sXML.Append("</cac:PartyLegalEntity>")

            ' Contact appears only when a contact name or email is known, and each child only when
            ' it is non-empty. A company with neither gets no Contact.
            If sUSER_FACTURED <> "" Or sKONTAKT_E <> "" Then

                sXML.Append("    <cac:Contact>")
                If sUSER_FACTURED <> "" Then
                    sXML.Append("        <cbc:Name>" & sUSER_FACTURED & "</cbc:Name>")
                End If
                If sKONTAKT_E <> "" Then
                    sXML.Append("        <cbc:ElectronicMail>" & sKONTAKT_E & "</cbc:ElectronicMail>")
                End If

                sXML.Append("        </cac:Contact>")

            End If

            sXML.Append("    </cac:Party>")
            sXML.Append("</cac:AccountingCustomerParty>")

            sXML.Append("<cac:Delivery>")
            ' The delivery date is DATE_DELIVERED, and the delivery country repeats the buyer
            ' country.
            sXML.Append("    <cbc:ActualDeliveryDate>" & Format(DATE_DELIVERED, "yyyy-MM-dd") & "</cbc:ActualDeliveryDate>")
            sXML.Append("    <cac:DeliveryLocation> ")

            ' The GLN ID is written, trimmed, only when BL_GLN is not blank.
            If Me.BL_GLN.Trim <> "" Then
                sXML.Append("<cbc:ID schemeID= ""0088"">" & Me.BL_GLN.Trim & "</cbc:ID>")
            End If

            sXML.Append("        <cac:Address> ")
            sXML.Append("        <cac:Country> ")
            sXML.Append("          <cbc:IdentificationCode>" & sCOUNTRY_SIFRA & "</cbc:IdentificationCode> ")
            sXML.Append("        </cac:Country> ")
            sXML.Append("    </cac:Address> ")
            sXML.Append("  </cac:DeliveryLocation> ")
            sXML.Append("</cac:Delivery>")

            'CAC DOCUMENT STYLE
            sXML.Append("<cac:PaymentMeans>")
            ' Payment data consist of a fixed means code, a note with the bill number, a PaymentID
            ' of "HR00 " followed by POZIV_NA_BROJ, and the company's ACCOUNT_NUMBER as payee
            ' account.
            sXML.Append("    <cbc:PaymentMeansCode>30</cbc:PaymentMeansCode>")
            sXML.Append("    <cbc:InstructionNote>Plaćanje po računu " & BROJRACUNA.ToString & "</cbc:InstructionNote>")
            sXML.Append("    <cbc:PaymentID>HR00 " & POZIV_NA_BROJ.ToString & "</cbc:PaymentID>")
            sXML.Append("    <cac:PayeeFinancialAccount>")
            sXML.Append("        <cbc:ID>" & G_Postavke_DB.COMPANY.ACCOUNT_NUMBER & "</cbc:ID>")
            sXML.Append("    </cac:PayeeFinancialAccount>")
            sXML.Append("</cac:PaymentMeans>")

            'U slucaju 19 vrijednosti su negativne

            u_PNP = 0

            ' PNP amounts are summed again here into u_PNP, which was reset just above; the
            ' extension pass used sum_PNP instead.
            BROJ_RAZLICITIH_POREZA = Me.PNP_DTable.Rows.Count


            If BROJ_RAZLICITIH_POREZA <> 0 Then

                'POSTOJI PNP

                Dim POSTOTAK_POREZA As Double
                Dim OSNOVICA As Double
                Dim IZNOS_POREZA As Double


                'pojedinacna stavka:
                For i = 0 To BROJ_RAZLICITIH_POREZA - 1

                    ' Each PNP row becomes a document-level charge under category E named HR:PP.
                    ' The rate is divided by 100, so 3 gives 0.03; Amount is the PNP amount and
                    ' BaseAmount is its base.
                    POSTOTAK_POREZA = DB_Database_To_App_GetDouble(PNP_DTable.Rows(i)("PNP_postotak"))
                    OSNOVICA = DB_Database_To_App_GetDouble(PNP_DTable.Rows(i)("PNP_osnovica"))
                    IZNOS_POREZA = DB_Database_To_App_GetDouble(PNP_DTable.Rows(i)("PNP_iznos"))

                    u_PNP += IZNOS_POREZA


                    sXML.Append("<cac:AllowanceCharge>")
                    sXML.Append("    <cbc:ChargeIndicator>true</cbc:ChargeIndicator>")
                    sXML.Append("    <cbc:AllowanceChargeReason> Porez na promet usluga/Porez na potrošnju</cbc:AllowanceChargeReason>")

                    sXML.Append("    <cbc:MultiplierFactorNumeric>" & mod_Global.DoubleToStringDot(POSTOTAK_POREZA / 100) & "</cbc:MultiplierFactorNumeric>")
                    sXML.Append("    <cbc:Amount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(IZNOS_POREZA) & "</cbc:Amount>")
                    sXML.Append("    <cbc:BaseAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(OSNOVICA) & "</cbc:BaseAmount>")

                    sXML.Append("    <cac:TaxCategory>")
                    sXML.Append("        <cbc:ID>E</cbc:ID>")
                    sXML.Append("        <cbc:Name>HR:PP</cbc:Name>")
                    sXML.Append("        <cbc:Percent>0.00</cbc:Percent>")
                    sXML.Append("        <cbc:TaxExemptionReason>Izuzeto od poreza po čl.33 st.3 Zakona o PDV-u</cbc:TaxExemptionReason>")
                    sXML.Append("        <cac:TaxScheme>")
                    sXML.Append("            <cbc:ID>VAT</cbc:ID>")
                    sXML.Append("        </cac:TaxScheme>")
                    sXML.Append("    </cac:TaxCategory>")
                    sXML.Append("</cac:AllowanceCharge>")

                Next i


            End If


            ' PN gives a document-level charge only when nonzero, under category E named
            ' HR:POVNAK.
            If PN_IZNOS <> 0 Then

                Dim Poreska_stopa As Double
                If DATE_DOCUMENT > #1/1/2025# Then
                    Poreska_stopa = 0.1
                Else
                    Poreska_stopa = 0.07
                End If

                sXML.Append(" <cac:AllowanceCharge>")
                sXML.Append("    <cbc:ChargeIndicator>true</cbc:ChargeIndicator>")
                sXML.Append("    <cbc:AllowanceChargeReason>Povratna naknada ne podliježe oporezivanju po čl. 33. stavak 3 Zakona o PDV-u</cbc:AllowanceChargeReason>")
                sXML.Append("    <cbc:MultiplierFactorNumeric>" & Get_String_Double_WebService(PN_IZNOS / Poreska_stopa) & "</cbc:MultiplierFactorNumeric> ")
                sXML.Append("    <cbc:Amount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(PN_IZNOS) & "</cbc:Amount>")
                sXML.Append("    <cbc:BaseAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(Poreska_stopa) & "</cbc:BaseAmount>")
                sXML.Append("    <cac:TaxCategory> ")
                sXML.Append("        <cbc:ID>E</cbc:ID> ")
                sXML.Append("        <cbc:Name>HR:POVNAK</cbc:Name>")
                sXML.Append("        <cbc:Percent>0</cbc:Percent> ")
                sXML.Append("        <cbc:TaxExemptionReason>Povratna naknada ne podliježe oporezivanju po čl. 33. stavak 3 Zakona o PDV-u</cbc:TaxExemptionReason> ")
                sXML.Append("        <cac:TaxScheme> ")
                sXML.Append("             <cbc:ID>VAT</cbc:ID> ")
                sXML.Append("        </cac:TaxScheme> ")
                sXML.Append("    </cac:TaxCategory> ")
                sXML.Append("</cac:AllowanceCharge> ")

            End If


            ' PP gives a charge only when nonzero. Margin bills use category O with no Percent,
            ' and other bills use category E named HR:PPMV with Percent 0.
            If PP_IZNOS <> 0 Then
                If Me.BL_IS_PP_MARZA Then

                    sXML.Append(" <cac:AllowanceCharge>")
                    sXML.Append("    <cbc:ChargeIndicator>true</cbc:ChargeIndicator>")
                    sXML.Append("    <cbc:AllowanceChargeReason>Posebni porez na motorna vozila (PPMV)</cbc:AllowanceChargeReason>")
                    sXML.Append("    <cbc:MultiplierFactorNumeric>1</cbc:MultiplierFactorNumeric> ")
                    sXML.Append("    <cbc:Amount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(PP_IZNOS) & "</cbc:Amount>")
                    sXML.Append("    <cac:TaxCategory> ")
                    sXML.Append("        <cbc:ID>O</cbc:ID> ")
                    sXML.Append("        <cbc:Name>HR:O</cbc:Name>")
                    sXML.Append("        <cbc:TaxExemptionReason>Posebni porez na motorna vozila (PPMV)</cbc:TaxExemptionReason> ")
                    sXML.Append("        <cac:TaxScheme> ")
                    sXML.Append("            <cbc:ID>VAT</cbc:ID> ")
                    sXML.Append("        </cac:TaxScheme> ")
                    sXML.Append("    </cac:TaxCategory> ")
                    sXML.Append("</cac:AllowanceCharge> ")

                Else

                    sXML.Append(" <cac:AllowanceCharge>")
                    sXML.Append("    <cbc:ChargeIndicator>true</cbc:ChargeIndicator>")
                    sXML.Append("    <cbc:AllowanceChargeReason>Posebni porez na motorna vozila (PPMV)</cbc:AllowanceChargeReason>")
                    sXML.Append("    <cbc:MultiplierFactorNumeric>1</cbc:MultiplierFactorNumeric> ")
                    sXML.Append("    <cbc:Amount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(PP_IZNOS) & "</cbc:Amount>")
                    sXML.Append("    <cac:TaxCategory> ")
                    sXML.Append("        <cbc:ID>E</cbc:ID> ")
                    sXML.Append("        <cbc:Name>HR:PPMV</cbc:Name>")
                    sXML.Append("        <cbc:Percent>0</cbc:Percent> ")
                    sXML.Append("        <cbc:TaxExemptionReason>Posebni porez na motorna vozila (PPMV)</cbc:TaxExemptionReason> ")
                    sXML.Append("        <cac:TaxScheme> ")
                    sXML.Append("            <cbc:ID>VAT</cbc:ID> ")
                    sXML.Append("        </cac:TaxScheme> ")
                    sXML.Append("    </cac:TaxCategory> ")
                    sXML.Append("</cac:AllowanceCharge> ")
                End If


            End If


            'OSLOBODJENO impaktira na osnovicu
            For i = 0 To OSLOBODJENJA_DTable.Rows.Count - 1

                ' Pass-through exemption rows become charges, with their base as Amount and
                ' OSL_desc as reason. ChargeTotalAmount below includes IZNOS_PROLAZNE_STAVKE.
                If GetValue(OSLOBODJENJA_DTable.Rows(i), "TAX_IS_PROLAZNA_STAVKA") = True Then

                    '------OSLOBODJENO PO STAVKAMA TO IZUZETO, IZVOZ, PRIJENOS PDV OBVEZE nije imalo popust

                    sXML.Append(" <cac:AllowanceCharge>")
                    sXML.Append("    <cbc:ChargeIndicator>true</cbc:ChargeIndicator>")
                    sXML.Append("    <cbc:AllowanceChargeReason>" + GetValue(OSLOBODJENJA_DTable.Rows(i), "OSL_desc") + "</cbc:AllowanceChargeReason>")
                    sXML.Append("    <cbc:MultiplierFactorNumeric>1</cbc:MultiplierFactorNumeric> ")
                    sXML.Append("    <cbc:Amount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(GetValue(OSLOBODJENJA_DTable.Rows(i), "OSL_osnovica")) & "</cbc:Amount>")
                    sXML.Append("    <cac:TaxCategory> ")
                    sXML.Append("        <cbc:ID>E</cbc:ID> ")
                    sXML.Append("        <cbc:Name>HR:E</cbc:Name>")
                    sXML.Append("        <cbc:Percent>0</cbc:Percent> ")
                    sXML.Append("        <cbc:TaxExemptionReason>" + GetValue(OSLOBODJENJA_DTable.Rows(i), "OSL_desc") + "</cbc:TaxExemptionReason> ")
                    sXML.Append("        <cac:TaxScheme> ")
                    sXML.Append("            <cbc:ID>VAT</cbc:ID> ")
                    sXML.Append("        </cac:TaxScheme> ")
                    sXML.Append("    </cac:TaxCategory> ")
                    sXML.Append("</cac:AllowanceCharge> ")

                End If
            Next i


            'OSNOVICA  NAPLATIOCA PDV A  -- avans i naplata PDV a
            '---------------------------------------------------------------------
            sXML.Append(" <cac:TaxTotal>")
            ' PDV je pozitivan. SAMO u KORIGIRANIM slucajevima PDV je negativan (negativna vrijednost)
            ' Iznos PDV a treba biti ukupni iznos PDV a, a ne iznos jednog razreda. 

            If BS_ID() = 19 Then
                ' Example: PDV 25 and advance PDV 5 give -30 on a credit note and 30 on an
                ' invoice.
                sXML.Append(" <cbc:TaxAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & DoubleToStringDot((PDV + avans_PDV_ukupno) * -1) & "</cbc:TaxAmount>")
            Else
                sXML.Append(" <cbc:TaxAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & DoubleToStringDot(PDV + avans_PDV_ukupno) & "</cbc:TaxAmount>")
            End If

            ' PDV rows are counted again, now for the cac:TaxSubtotal pass.
            BROJ_RAZLICITIH_POREZA = Me.PDV_DTable.Rows.Count

            'OVO JE TEMELJ ZA SPECIFICIRANA PRAVILA U SLUCAJU KORIGIRANJA
            'STORNIRANJE- SVE STAVKE SU NEGATIVNE

            MODIFIKATOR = 0
            ' sum_osnovica_osl merges all exempt bases into one E subtotal: the exemption rows,
            ' PN, PNP and PP. Example: rows of 40 and 10 with PN 0.5 give 50.5.
            Dim sum_osnovica_osl As Double
            sum_osnovica_osl = 0
            ' Reasons are joined with ", ". For example, rows "A" and "B" plus PN give "A, B, "
            ' followed by the PN text.
            Dim tax_exemption_reason As String = ""

            For i = 0 To OSLOBODJENJA_DTable.Rows.Count - 1
                sum_osnovica_osl += GetValue(OSLOBODJENJA_DTable.Rows(i), "OSL_osnovica")
                If tax_exemption_reason = "" Then
                    tax_exemption_reason = GetStringValue(OSLOBODJENJA_DTable.Rows(i), "OSL_desc")
                Else
                    tax_exemption_reason = tax_exemption_reason & ", " & GetStringValue(OSLOBODJENJA_DTable.Rows(i), "OSL_desc")
                End If
            Next i

            'dodajemo osnovicu iznosa od povratne naknade
            If PN_IZNOS <> 0 Then
                ' PN adds its own amount to the merged base, so 50 + 0.5 = 50.5.
                sum_osnovica_osl += PN_IZNOS
                If tax_exemption_reason = "" Then
                    tax_exemption_reason = "Povratna naknada ne podliježe oporezivanju po čl. 33. stavak 3 Zakona o PDV-u"
                Else
                    tax_exemption_reason = tax_exemption_reason & ", " & "Povratna naknada ne podliježe oporezivanju po čl. 33. stavak 3 Zakona o PDV-u"
                End If
            End If

            'dodajemo osnovicu iznosa od PNP 
            If u_PNP <> 0 Then
                ' The PNP text is used only when no reason exists yet. With earlier reasons
                ' present, PNP adds its base but no text, unlike PN and PP, whose texts are always
                ' appended.
                sum_osnovica_osl += u_PNP
                If tax_exemption_reason = "" Then
                    tax_exemption_reason = "PNP - Izuzeto od poreza po čl.33 st.3 Zakona o PDV-u"
                End If
            End If

            ' dodajemo osnovicu iznosa od PP - Izuzeto od poreza po čl.33 st.3 Zakona o PDV-u

            If PP_IZNOS <> 0 Then
                ' The PP base joins the merged base too, and its fixed reason text is appended.
                sum_osnovica_osl += PP_IZNOS
                If tax_exemption_reason = "" Then
                    tax_exemption_reason = "Posebni porez na motorna vozila (PPMV)"
                Else
                    tax_exemption_reason = tax_exemption_reason & ", " & "Posebni porez na motorna vozila (PPMV)"
                End If
            End If

            ' Margin bills skip every VAT subtotal below and get only the O subtotal after this
            ' block.
            If Not Me.BL_IS_PP_MARZA Then

                If BROJ_RAZLICITIH_POREZA <> 0 Then

                    ' Same selection as in the extension pass: a single 0% row sets MODIFIKATOR
                    ' and writes nothing.
                    Dim POSTOTAK_POREZA As Double = GetValue(PDV_DTable.Rows(0), "PDV_postotak")
                    'ne postoji ako nije bilo pdv-a
                    If BROJ_RAZLICITIH_POREZA = 1 And POSTOTAK_POREZA = 0 Then

                        'OBROĐENO U NEOPOREZIVO
                        If POSTOTAK_POREZA = 0 Then MODIFIKATOR = GetValue(PDV_DTable.Rows(0), "PDV_osnovica")

                    Else

                        Dim OSNOVICA As Double
                        Dim IZNOS_POREZA As Double

                        For i = 0 To BROJ_RAZLICITIH_POREZA - 1

                            POSTOTAK_POREZA = GetValue(PDV_DTable.Rows(i), "PDV_postotak")
                            OSNOVICA = GetValue(PDV_DTable.Rows(i), "PDV_osnovica")
                            IZNOS_POREZA = GetValue(PDV_DTable.Rows(i), "PDV_iznos")

                            ' Within this loop, base and tax are negated for BS_ID() 19 before
                            ' writing, so 100 and 25 become -100 and -25. A zero-rate base
                            ' assigned to MODIFIKATOR here is negated too.
                            If BS_ID() = 19 Then
                                OSNOVICA = -OSNOVICA
                                IZNOS_POREZA = -IZNOS_POREZA
                            End If

                            If POSTOTAK_POREZA = 0 Then
                                MODIFIKATOR = OSNOVICA
                            Else

                                sXML.Append(" <cac:TaxSubtotal>")
                                sXML.Append("    <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(OSNOVICA) & "</cbc:TaxableAmount> ")
                                sXML.Append("    <cbc:TaxAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(IZNOS_POREZA) & "</cbc:TaxAmount>")
                                sXML.Append("    <cac:TaxCategory> ")
                                sXML.Append("        <cbc:ID>S</cbc:ID>")
                                sXML.Append("        <cbc:Percent>" & DoubleToStringDot(POSTOTAK_POREZA) & "</cbc:Percent>")
                                sXML.Append("        <cac:TaxScheme> ")
                                sXML.Append("            <cbc:ID>VAT</cbc:ID> ")
                                sXML.Append("        </cac:TaxScheme>")
                                sXML.Append("    </cac:TaxCategory> ")
                                sXML.Append("  </cac:TaxSubtotal>")

                            End If

                        Next

                    End If

                End If

                'biti ce jedan od pdv-a  ili u pdvu
                If MODIFIKATOR <> 0 And G_Postavke_DB.FIN_IS_IN_PDV = True Then


                    ' Same BS_ID() mapping as in the extension: 8 gives AE, 10 or 11 gives K and
                    ' 16 gives G, each with MODIFIKATOR as base. Any other value writes one merged
                    ' E subtotal when sum_osnovica_osl is nonzero.
                    If IsOslobodjeno() = False Then

                        If Me.BS_ID() = 8 Then
                            '   Prijenos porezne obveze ('Reverse charge')

                            sXML.Append(" <cac:TaxSubtotal>")
                            sXML.Append("    <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & Get_String_Double_WebService(MODIFIKATOR) & "</cbc:TaxableAmount> ")
                            sXML.Append("    <cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount> ")
                            sXML.Append("    <cac:TaxCategory> ")
                            sXML.Append("        <cbc:ID>AE</cbc:ID> ")
                            sXML.Append("        <cbc:Name>HR:AE</cbc:Name> ")
                            sXML.Append("        <cbc:Percent>0</cbc:Percent> ")
                            sXML.Append("        <cbc:TaxExemptionReason>Prijenos porezne obveze ('Reverse charge')</cbc:TaxExemptionReason> ")
                            sXML.Append("        <cac:TaxScheme> ")
                            sXML.Append("            <cbc:ID>VAT</cbc:ID> ")
                            sXML.Append("         </cac:TaxScheme>")
                            sXML.Append("    </cac:TaxCategory>")
                            sXML.Append(" </cac:TaxSubtotal>")
                        ElseIf Me.BS_ID() = 10 Or Me.BS_ID() = 11 Then

                            'Isporuka unutar EU
                            sXML.Append("  <cac:TaxSubtotal>")
                            sXML.Append(" <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & Get_String_Double_WebService(MODIFIKATOR) & "</cbc:TaxableAmount> ")
                            sXML.Append(" <cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount> ")
                            sXML.Append(" <cac:TaxCategory> ")
                            sXML.Append(" <cbc:ID>K</cbc:ID> ")
                            sXML.Append(" <cbc:Name>HR:K</cbc:Name>")
                            sXML.Append(" <cbc:Percent>0</cbc:Percent> ")
                            sXML.Append(" <cbc:TaxExemptionReason>Oslobođeno PDV-a uslijed isporuke unutar EU</cbc:TaxExemptionReason> ")
                            sXML.Append(" <cac:TaxScheme> ")
                            sXML.Append(" <cbc:ID>VAT</cbc:ID> ")
                            sXML.Append(" </cac:TaxScheme>")
                            sXML.Append(" </cac:TaxCategory>")
                            sXML.Append(" </cac:TaxSubtotal>")

                        ElseIf Me.BS_ID() = 16 Then


                            'Izvoz

                            sXML.Append("  <cac:TaxSubtotal>")
                            sXML.Append(" <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & Get_String_Double_WebService(MODIFIKATOR) & "</cbc:TaxableAmount> ")
                            sXML.Append(" <cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount> ")
                            sXML.Append(" <cac:TaxCategory> ")
                            sXML.Append(" <cbc:ID>G</cbc:ID> ")
                            sXML.Append(" <cbc:Name>HR:G</cbc:Name>")
                            sXML.Append(" <cbc:Percent>0</cbc:Percent> ")
                            sXML.Append(" <cbc:TaxExemptionReason>Oslobođeno PDV-a uslijed izvoza</cbc:TaxExemptionReason> ")
                            sXML.Append(" <cac:TaxScheme> ")
                            sXML.Append(" <cbc:ID>VAT</cbc:ID> ")
                            sXML.Append(" </cac:TaxScheme>")
                            sXML.Append(" </cac:TaxCategory>")
                            sXML.Append(" </cac:TaxSubtotal>")

                        Else

                            If sum_osnovica_osl <> 0 Then

                                sXML.Append(" <cac:TaxSubtotal>")
                                sXML.Append("    <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & Get_String_Double_WebService(sum_osnovica_osl) & "</cbc:TaxableAmount> ")
                                sXML.Append("    <cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount>")
                                sXML.Append("    <cac:TaxCategory>")
                                sXML.Append("        <cbc:ID>E</cbc:ID> ")
                                sXML.Append("        <cbc:Name>HR:E</cbc:Name>")
                                sXML.Append("        <cbc:Percent>0</cbc:Percent> ")
                                sXML.Append("        <cbc:TaxExemptionReason>" & tax_exemption_reason & "</cbc:TaxExemptionReason> ")
                                sXML.Append("        <cac:TaxScheme> ")
                                sXML.Append("            <cbc:ID>VAT</cbc:ID> ")
                                sXML.Append("        </cac:TaxScheme>")
                                sXML.Append("    </cac:TaxCategory>")
                                sXML.Append(" </cac:TaxSubtotal>")

                            End If

                        End If


                    Else

                        'OSLOBODJENO
                        If sum_osnovica_osl <> 0 Then

                            ' When IsOslobodjeno() is True, the merged base is written on its own
                            ' and negated for BS_ID() 19, so 50.5 becomes -50.5. A zero sum writes
                            ' nothing.
                            Dim NETO_ST As Double = sum_osnovica_osl

                            If BS_ID() = 19 Then

                                NETO_ST = -NETO_ST

                            End If

                            sXML.Append(" <cac:TaxSubtotal>")
                            sXML.Append("    <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & Get_String_Double_WebService(NETO_ST) & "</cbc:TaxableAmount> ")
                            sXML.Append("    <cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount>")
                            sXML.Append("    <cac:TaxCategory>")
                            sXML.Append("        <cbc:ID>E</cbc:ID> ")
                            sXML.Append("        <cbc:Name>HR:E</cbc:Name>")
                            sXML.Append("        <cbc:Percent>0</cbc:Percent> ")
                            sXML.Append("        <cbc:TaxExemptionReason>" & tax_exemption_reason & "</cbc:TaxExemptionReason> ")
                            sXML.Append("        <cac:TaxScheme> ")
                            sXML.Append("            <cbc:ID>VAT</cbc:ID> ")
                            sXML.Append("        </cac:TaxScheme>")
                            sXML.Append("    </cac:TaxCategory>")
                            sXML.Append(" </cac:TaxSubtotal>")
                        End If

                    End If

                Else

                    'NIJE U PDV sustavu

                    If G_Postavke_DB.FIN_IS_IN_PDV = False Then


                        ' Not in VAT: the merged exempt base is used, or MODIFIKATOR when that sum
                        ' is 0, and the result is negated for BS_ID() 19. Example: a sum of 0 with
                        ' MODIFIKATOR 400 gives 400, or -400 on a credit note. The reason text
                        ' comes from mod_Language.SetControlStatic with the key
                        ' FIN_NOT_IN_PDV_DESCRIPTION and the Croatian default.
                        Dim NETO_NP As Double = sum_osnovica_osl
                        If NETO_NP = 0 Then NETO_NP = MODIFIKATOR
                        If BS_ID() = 19 Then NETO_NP = -NETO_NP
                        sXML.Append(" <cac:TaxSubtotal>")
                        sXML.Append(" <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & Get_String_Double_WebService(NETO_NP) & "</cbc:TaxableAmount> ")
                        sXML.Append(" <cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount> ")
                        sXML.Append(" <cac:TaxCategory> ")
                        sXML.Append(" <cbc:ID>E</cbc:ID> ")
                        sXML.Append(" <cbc:Percent>0.00</cbc:Percent>")
                        sXML.Append(" <cbc:TaxExemptionReason>" & mod_Language.SetControlStatic("Obveznik nije u sustavu PDV-a, PDV nije obračunat na temelju članka 90. stavka 1. Zakona o PDV-u.", "FIN_NOT_IN_PDV_DESCRIPTION", False) & "</cbc:TaxExemptionReason> ")
                        sXML.Append(" <cac:TaxScheme>")
                        sXML.Append(" <cbc:ID>VAT</cbc:ID> ")
                        sXML.Append(" </cac:TaxScheme>")
                        sXML.Append(" </cac:TaxCategory>")
                        sXML.Append(" </cac:TaxSubtotal>")

                    Else

                        ' In VAT with no zero-rate base, the merged E subtotal is still written
                        ' when PN, PNP, PP or exemption rows exist. For example, a 25% bill with
                        ' PN 0.5 gets an S subtotal and an E subtotal of 0.5.
                        If sum_osnovica_osl <> 0 Then

                            sXML.Append(" <cac:TaxSubtotal>")
                            sXML.Append("    <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & Get_String_Double_WebService(sum_osnovica_osl) & "</cbc:TaxableAmount> ")
                            sXML.Append("    <cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount>")
                            sXML.Append("    <cac:TaxCategory>")
                            sXML.Append("        <cbc:ID>E</cbc:ID> ")
                            sXML.Append("        <cbc:Name>HR:E</cbc:Name>")
                            sXML.Append("        <cbc:Percent>0</cbc:Percent> ")
                            sXML.Append("        <cbc:TaxExemptionReason>" & tax_exemption_reason & "</cbc:TaxExemptionReason> ")
                            sXML.Append("        <cac:TaxScheme> ")
                            sXML.Append("            <cbc:ID>VAT</cbc:ID> ")
                            sXML.Append("        </cac:TaxScheme>")
                            sXML.Append("    </cac:TaxCategory>")
                            sXML.Append(" </cac:TaxSubtotal>")

                        End If

                    End If

                End If

            End If


            ' Margin bills get one O subtotal with Fisk_total as base, zero tax and the
            ' SYS_PP_MARZA_DEFAULT_DESC reason.
            If BL_IS_PP_MARZA Then

                sXML.Append("<cac:TaxSubtotal>")
                sXML.Append(" <cbc:TaxableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & Get_String_Double_WebService(Me.Fisk_total) & "</cbc:TaxableAmount>")
                sXML.Append(" <cbc:TaxAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >0</cbc:TaxAmount>")
                sXML.Append("<cac:TaxCategory>")
                sXML.Append(" <cbc:ID>O</cbc:ID>")
                sXML.Append(" <cbc:Percent>0</cbc:Percent>")
                sXML.Append("<cbc:TaxExemptionReason>" & G_Postavke_DB.SYS_PP_MARZA_DEFAULT_DESC & "</cbc:TaxExemptionReason>")
                sXML.Append(" <cac:TaxScheme>")
                sXML.Append("<cbc:ID>VAT</cbc:ID>")
                sXML.Append("</cac:TaxScheme>")
                sXML.Append("</cac:TaxCategory>")
                sXML.Append("</cac:TaxSubtotal>")

            End If


            ' Credit notes close TaxTotal and write each monetary total multiplied by -1; invoices
            ' use the branch below.
            If Me.BS_ID() = 19 Then

                sXML.Append("</cac:TaxTotal> ")

                sXML.Append(" <cac:LegalMonetaryTotal>")
                ' LineExtensionAmount is PRICE minus the pass-through bases, plus the advance
                ' base, minus the advance PDV. Example: 1000 - 50 = 950 without advances, written
                ' as -950 here.
                sXML.Append(" <cbc:LineExtensionAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & DoubleToStringDot((PRICE - IZNOS_PROLAZNE_STAVKE + avans_osnovica_ukupno - avans_PDV_ukupno) * -1) & "</cbc:LineExtensionAmount> ")
                ' TaxExclusiveAmount adds PNP, PN and PP to PRICE, e.g. 1000 + 4.5 + 0.5 + 200 =
                ' 1205 before the sign flip.
                sXML.Append(" <cbc:TaxExclusiveAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & DoubleToStringDot((PRICE + u_PNP + PN_IZNOS + PP_IZNOS + avans_osnovica_ukupno - avans_PDV_ukupno) * -1) & "</cbc:TaxExclusiveAmount>")
                ' TaxInclusiveAmount is Fisk_total plus the advance base.
                sXML.Append(" <cbc:TaxInclusiveAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & DoubleToStringDot((Me.Fisk_total + avans_osnovica_ukupno) * -1) & "</cbc:TaxInclusiveAmount> ")
                sXML.Append(" <cbc:AllowanceTotalAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>0 </cbc:AllowanceTotalAmount>")
                ' ChargeTotalAmount sums PN, PNP, PP and the pass-through bases, the kinds written
                ' above as document-level charges.
                sXML.Append(" <cbc:ChargeTotalAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService((PN_IZNOS + u_PNP + PP_IZNOS + IZNOS_PROLAZNE_STAVKE) * -1) & "</cbc:ChargeTotalAmount>")

                ' PrepaidAmount is the advance base, negated.
                sXML.Append(" <cbc:PrepaidAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & DoubleToStringDot(avans_osnovica_ukupno * -1) & "</cbc:PrepaidAmount>")
                ' PayableAmount is Fisk_total, negated.
                sXML.Append(" <cbc:PayableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & DoubleToStringDot(Fisk_total * -1) & "</cbc:PayableAmount> ")
                sXML.Append("</cac:LegalMonetaryTotal>")

            Else

                sXML.Append("</cac:TaxTotal> ")

                sXML.Append(" <cac:LegalMonetaryTotal>")
                ' Same line base as in the credit-note branch, unsigned: PRICE 1000 with
                ' pass-through 50 gives 950.
                sXML.Append(" <cbc:LineExtensionAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & DoubleToStringDot(PRICE - IZNOS_PROLAZNE_STAVKE + avans_osnovica_ukupno - avans_PDV_ukupno) & "</cbc:LineExtensionAmount> ")
                ' Example: 1000 + 4.5 + 0.5 + 200 = 1205 without advances.
                sXML.Append(" <cbc:TaxExclusiveAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & DoubleToStringDot(PRICE + u_PNP + PN_IZNOS + PP_IZNOS + avans_osnovica_ukupno - avans_PDV_ukupno) & "</cbc:TaxExclusiveAmount>")
                sXML.Append(" <cbc:TaxInclusiveAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & DoubleToStringDot(Me.Fisk_total + avans_osnovica_ukupno) & "</cbc:TaxInclusiveAmount> ")
                sXML.Append(" <cbc:AllowanceTotalAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>0 </cbc:AllowanceTotalAmount>")
                ' Example: PN 0.5, PNP 4.5, PP 200 and pass-through 50 give 255.
                sXML.Append(" <cbc:ChargeTotalAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(PN_IZNOS + u_PNP + PP_IZNOS + IZNOS_PROLAZNE_STAVKE) & "</cbc:ChargeTotalAmount>")

                sXML.Append(" <cbc:PrepaidAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & DoubleToStringDot(avans_osnovica_ukupno + iznos_avans * -1) & "</cbc:PrepaidAmount>")
                sXML.Append(" <cbc:PayableAmount currencyID = """ & G_Postavke_DB.BASE_VALUTA_ISO & """ >" & DoubleToStringDot(Me.Fisk_total - iznos_avans * -1) & "</cbc:PayableAmount> ")
                sXML.Append("</cac:LegalMonetaryTotal>")


            End If


            Dim GORE_DOLE As Double = 0

            ' Advance bills run the line loop once, with index 0 and a line built from the bill.
            ' Other bills run it once per dtArticals row; an empty table gives an upper bound of
            ' -1, so no lines are written.
            If BILL_TYPE_ID = 2 Or BILL_TYPE_ID = 5 Then
                BROJ_RAZLICITIH_POREZA = 0
                GORE_DOLE = 0
            Else
                BROJ_RAZLICITIH_POREZA = dtArticals.Rows.Count - 1
                GORE_DOLE = GetEracun_vp_stavke()
            End If

            '------------STAVKE Rasclamba prema stavkama
            For i = 0 To BROJ_RAZLICITIH_POREZA

                'PO STAVKAMA
                Dim ART_SIFRA As String
                Dim ART_SIFRA_DOBAVLJACA As String
                Dim ART_SIFRA_KPD As String
                Dim ART_BAR_KOD As String
                Dim ART_NAME As String
                Dim mjera As String
                Dim mjera_code As String
                Dim COUNT As Double
                Dim LINE_AMOUNT As Double
                Dim total As Double
                Dim discount As Double
                Dim net_ART_PRICE As Double
                Dim TAX_VALUE As Double
                Dim TAX_PNP_VALUE As Double
                Dim PN_VALUE As Double

                Dim is_PP_MARZA As Boolean
                Dim TAX_PP_VALUE As Double
                Dim IzS_PDV As Double
                Dim IzS_PNP As Double
                Dim IzS_PP_MARZA As Double

                Dim TAX_ID_ORIG As Integer
                Dim TAX_ID As Integer
                Dim opis_S_stavki As String


                ' Declared inside the loop without a value, so VB keeps it between iterations. The
                ' article path sets it every time, and the advance path, which runs once, leaves
                ' it False.
                Dim _TAX_IS_PROLAZNA_STAVKA As Boolean

                ' Advance line: the unit "kom" is mapped by GetQuantityCode, and the count is +1
                ' or -1 by the sign of PRICE.
                If BILL_TYPE_ID = 2 Or BILL_TYPE_ID = 5 Then

                    'ovo je predujam

                    Dim _COUNT As Integer = 1

                    mjera = "kom"
                    mjera_code = DRATATO.mod_Functions.GetQuantityCode(mjera, False)

                    ' Example: PRICE -500 gives COUNT -1, LINE_AMOUNT -500 and a unit price of
                    ' 500, so quantity times price still equals the line amount.
                    If PRICE < 0 Then _COUNT = -1

                    COUNT = 1 * _COUNT
                    LINE_AMOUNT = PRICE

                    net_ART_PRICE = PRICE * _COUNT   'ukupan iznos po jedinici mjere  neto
                    ' Advance lines carry no discount, so no line AllowanceCharge is written for
                    ' them.
                    discount = 0
                    total = Fisk_total
                    IzS_PP_MARZA = 0
                    ' Advance tax rate and tax ID come from m_TAX_AVANS and TAX_ID_AVANS.
                    ' TAX_ID_ORIG is the default tax, so a zero-rate advance compares the two to
                    ' choose E or the BS_ID() categories.
                    TAX_VALUE = m_TAX_AVANS
                    TAX_PNP_VALUE = 0

                    is_PP_MARZA = False
                    TAX_PP_VALUE = 0
                    PN_VALUE = 0
                    PN_VALUE = PN_VALUE * COUNT

                    TAX_ID = Me.TAX_ID_AVANS
                    TAX_ID_ORIG = G_Postavke_DB.DEFAULT_TAX_ID

                    ART_BAR_KOD = ""
                    ' The line name is the escaped DESCRIPTION.
                    ART_NAME = System.Security.SecurityElement.Escape(DESCRIPTION)
                    ART_SIFRA = ""
                    ART_SIFRA_DOBAVLJACA = ""
                    ART_SIFRA_KPD = ""

                    If is_PP_MARZA > 0 Then
                        IzS_PDV = 0
                    Else
                        'pdv
                        IzS_PDV = mod_Functions.RoundDecimal(LINE_AMOUNT * (TAX_VALUE / 100), 2)
                        'pnp
                        IzS_PNP = mod_Functions.RoundDecimal(LINE_AMOUNT * (TAX_PNP_VALUE / 100), 2)

                    End If

                    ' The reason for a zero-rate advance line comes from row 0 of dtZaglavlje,
                    ' which therefore must hold at least one row.
                    opis_S_stavki = GetStringValue(dtZaglavlje.Rows(0), "TAX_OPIS")


                Else


                    ' Article line: all values come from dtArticals at index i.
                    mjera = GetValue(dtArticals.Rows(i), "BA_MJERA")
                    mjera_code = DRATATO.mod_Functions.GetQuantityCode(mjera, False)

                    COUNT = GetValue(dtArticals.Rows(i), "BA_COUNT")
                    ' Credit notes negate the quantity, so BA_COUNT 2 is written as -2. The line
                    ' amount is negated separately when it is written.
                    If BS_ID() = 19 Then
                        COUNT = -COUNT
                    End If

                    ' Line amount, unit price and discount are rounded to two decimals by
                    ' RoundDecimal.
                    LINE_AMOUNT = mod_Functions.RoundDecimal(GetValue(dtArticals.Rows(i), "TOTAL"), 2)

                    net_ART_PRICE = mod_Functions.RoundDecimal(GetValue(dtArticals.Rows(i), "BA_PRICE"), 2) 'ukupan iznos po jedinici mjere  neto
                    discount = mod_Functions.RoundDecimal(GetValue(dtArticals.Rows(i), "BA_DISCOUNT"), 2)
                    total = GetValue(dtArticals.Rows(i), "BA_TOTAL")

                    IzS_PP_MARZA = GetValue(dtArticals.Rows(i), "BA_PP_MARZA_OSNOVICA")

                    ' TAX_VALUE decides the line category below: 0 leads to the exemption choices,
                    ' and any other value leads to S.
                    TAX_VALUE = GetValue(dtArticals.Rows(i), "TAX_VALUE")
                    TAX_PNP_VALUE = GetValue(dtArticals.Rows(i), "TAX_PNP_VALUE")

                    is_PP_MARZA = GetValue(dtArticals.Rows(i), "TAX_IS_PP_MARZA")


                    TAX_PP_VALUE = GetValue(dtArticals.Rows(i), "ART_PP_PERCENTAGE")

                    PN_VALUE = GetValue(dtArticals.Rows(i), "BA_PN")
                    PN_VALUE = PN_VALUE * COUNT

                    ' Tax IDs come from m_dtArticals at the same index, so that table must list
                    ' its rows in the same order as dtArticals.
                    TAX_ID = GetValue(m_dtArticals.Rows(i), "BA_TAX_ID")
                    TAX_ID_ORIG = GetValue(m_dtArticals.Rows(i), "TAX_ID_ORIG")

                    ART_BAR_KOD = GetStringValue(dtArticals.Rows(i), "ART_BAR_KOD")
                    ART_NAME = GetStringValue(dtArticals.Rows(i), "BA_ART_OPIS")
                    ART_SIFRA = GetStringValue(dtArticals.Rows(i), "ART_SIFRA")
                    ART_SIFRA_DOBAVLJACA = GetStringValue(dtArticals.Rows(i), "ART_SIFRA_DOBAVLJACA")
                    ART_SIFRA_KPD = GetStringValue(dtArticals.Rows(i), "ART_SIFRA_KPD")


                    ' Pass-through lines are read but not written. They still use an index, so
                    ' line IDs taken as i + 1 can skip numbers; a pass-through second row leaves
                    ' IDs 1 and 3.
                    _TAX_IS_PROLAZNA_STAVKA = GetValue(dtArticals.Rows(i), "TAX_IS_PROLAZNA_STAVKA")
                    opis_S_stavki = GetStringValue(dtArticals.Rows(i), "TAX_OPIS")


                    ' The name and both item codes are cleaned with RemoveIllegalXMLCharacters,
                    ' while the bar code and KPD code are written as read.
                    ART_NAME = RemoveIllegalXMLCharacters(ART_NAME)
                    ART_SIFRA = RemoveIllegalXMLCharacters(ART_SIFRA)
                    ART_SIFRA_DOBAVLJACA = RemoveIllegalXMLCharacters(ART_SIFRA_DOBAVLJACA)


                    If is_PP_MARZA > 0 Then
                        IzS_PDV = 0
                    Else
                        'pdv
                        IzS_PDV = mod_Functions.RoundDecimal(LINE_AMOUNT * (TAX_VALUE / 100), 2)
                        'pnp
                        IzS_PNP = mod_Functions.RoundDecimal(LINE_AMOUNT * (TAX_PNP_VALUE / 100), 2)

                    End If

                    ' Margin bills take price and line amount from BA_TOTAL: a total of 1200 for 2
                    ' units gives a unit price of 600 and a line amount of 1200.
                    If BL_IS_PP_MARZA Then

                        net_ART_PRICE = GetStringValue(dtArticals.Rows(i), "BA_TOTAL") / COUNT
                        LINE_AMOUNT = GetStringValue(dtArticals.Rows(i), "BA_TOTAL")

                    End If

                End If

                ' For pass-through rows, everything from the opening line tag to the closing one
                ' is skipped.
                If Not _TAX_IS_PROLAZNA_STAVKA Then

                    If BS_ID() = 19 Then
                        sXML.Append(" <cac:CreditNoteLine>")
                    Else
                        sXML.Append("<cac:InvoiceLine>")

                    End If

                    ' The line ID is i + 1, so the first line is 1.
                    sXML.Append(" <cbc:ID>" & (i + 1).ToString & "</cbc:ID>")


                    If BS_ID() = 19 Then
                        ' Credit notes use CreditedQuantity and negate LINE_AMOUNT; invoices use
                        ' InvoicedQuantity with the values as read.
                        sXML.Append(" <cbc:CreditedQuantity  unitCode = """ & mjera_code & """>" & Get_String_Double_WebService(COUNT) & "</cbc:CreditedQuantity > ")
                        sXML.Append(" <cbc:LineExtensionAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(LINE_AMOUNT * -1) & "</cbc:LineExtensionAmount>")
                    Else
                        sXML.Append(" <cbc:InvoicedQuantity unitCode = """ & mjera_code & """>" & Get_String_Double_WebService(COUNT) & "</cbc:InvoicedQuantity> ")
                        sXML.Append(" <cbc:LineExtensionAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(LINE_AMOUNT) & "</cbc:LineExtensionAmount>")
                    End If


                    ' The discount is a percent, so 10 gives factor 0.1. BaseAmount is unit price
                    ' times count, e.g. 50 × 2 = 100, and Amount is base times factor, e.g. 10.
                    If discount <> 0 Then
                        sXML.Append("<cac:AllowanceCharge>")
                        sXML.Append("<cbc:ChargeIndicator>false</cbc:ChargeIndicator>")
                        sXML.Append(" <cbc:AllowanceChargeReason>POPUST</cbc:AllowanceChargeReason> ")
                        sXML.Append("<cbc:MultiplierFactorNumeric>" & Get_String_Double_WebService(discount / 100) & "</cbc:MultiplierFactorNumeric>")
                        ' Amount is rounded to two decimals while BaseAmount is not. For example,
                        ' 33.33 × 3 at 10% is 9.999, which rounds to 10 over a base of 99.99. On a
                        ' credit note COUNT is negative, so both values turn negative.
                        sXML.Append(" <cbc:Amount currencyID =""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(mod_Functions.RoundDecimal(net_ART_PRICE * COUNT * discount / 100, 2)) & "</cbc:Amount>")
                        sXML.Append("<cbc:BaseAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & Get_String_Double_WebService(net_ART_PRICE * COUNT) & "</cbc:BaseAmount>")
                        sXML.Append("</cac:AllowanceCharge>")

                    End If

                    sXML.Append(" <cac:Item> ")
                    ' ART_NAME is the cleaned BA_ART_OPIS, or the escaped DESCRIPTION for an
                    ' advance line.
                    sXML.Append(" <cbc:Name>" & ART_NAME & "</cbc:Name>")

                    If ART_SIFRA <> "" Then
                        ' The seller's item code is written only when ART_SIFRA is non-empty.
                        sXML.Append(" <cac:SellersItemIdentification>")
                        sXML.Append(" <cbc:ID>" & ART_SIFRA & "</cbc:ID>")
                        sXML.Append("</cac:SellersItemIdentification>")
                    End If

                    ' The bar code is written only when IsValidEAN13 accepts it; any other code is
                    ' left out without an error.
                    If ART_BAR_KOD <> "" AndAlso mod_Functions.IsValidEAN13(ART_BAR_KOD) Then
                        sXML.Append("<cac:StandardItemIdentification>")
                        sXML.Append(" <cbc:ID schemeID =""0160"">" & ART_BAR_KOD & "</cbc:ID>")
                        sXML.Append("</cac:StandardItemIdentification>")
                    End If

                    If ART_SIFRA_KPD <> "" Then
                        sXML.Append("<cac:CommodityClassification>")
                        ' The KPD code is written under listID "CG", and only when it is present.
                        sXML.Append("<cbc:ItemClassificationCode listID=""CG"" >" & ART_SIFRA_KPD & "</cbc:ItemClassificationCode>")
                        sXML.Append("</cac:CommodityClassification>")
                    End If


                    ' Every line of a margin bill gets category O with the
                    ' SYS_PP_MARZA_DEFAULT_DESC reason, whatever its own rate.
                    If Me.BL_IS_PP_MARZA() Then

                        sXML.Append("<cac:ClassifiedTaxCategory>")
                        sXML.Append(" <cbc:ID>O</cbc:ID> ")
                        sXML.Append("<cbc:Name>HR:O</cbc:Name> ")
                        sXML.Append(" <cbc:TaxExemptionReason>" & G_Postavke_DB.SYS_PP_MARZA_DEFAULT_DESC & "</cbc:TaxExemptionReason> ")

                        sXML.Append(" <cac:TaxScheme> ")
                        sXML.Append(" <cbc:ID>VAT</cbc:ID> ")
                        sXML.Append("</cac:TaxScheme>")
                        sXML.Append("</cac:ClassifiedTaxCategory>")

                    Else


                        'U IZVOZU I KADA NEMA PDV IMAM OVO

                        If TAX_VALUE = 0 Then

                            ' Zero-rate line. When TAX_ID equals TAX_ID_ORIG, the article's own
                            ' tax is 0% and the line gets E with the TAX_OPIS text. When they
                            ' differ, BS_ID() picks AE for 8, K for 10 or 11, G for 16, and
                            ' otherwise E with TAX_OPIS.
                            Dim AddNote As Boolean = True

                            'ako see TAX ID RAZLIKUJE OD TAXA IZ ARTIKLA TADA JE IZVOZ

                            If TAX_ID = TAX_ID_ORIG Then


                                sXML.Append("<cac:ClassifiedTaxCategory>")
                                sXML.Append("    <cbc:ID>E</cbc:ID> ")
                                sXML.Append("    <cbc:Name>HR:E</cbc:Name> ")

                                sXML.Append("    <cbc:Percent>0.00</cbc:Percent> ")
                                sXML.Append("    <cbc:TaxExemptionReason>" & opis_S_stavki & "</cbc:TaxExemptionReason> ")


                                sXML.Append("    <cac:TaxScheme> ")
                                sXML.Append("      <cbc:ID>VAT</cbc:ID> ")
                                sXML.Append("    </cac:TaxScheme>")
                                sXML.Append("</cac:ClassifiedTaxCategory>")

                            Else

                                'IZVOZ
                                If Me.BS_ID() = 8 Then

                                    'Prijenos porezne obveze ('Reverse charge')

                                    sXML.Append("<cac:ClassifiedTaxCategory>")
                                    ' The AE, K and G lines carry no exemption reason, unlike the
                                    ' E lines.
                                    sXML.Append("    <cbc:ID>AE</cbc:ID> ")
                                    sXML.Append("    <cbc:Name>HR:AE</cbc:Name> ")
                                    sXML.Append("    <cbc:Percent>0</cbc:Percent> ")
                                    sXML.Append("    <cac:TaxScheme> ")
                                    sXML.Append("        <cbc:ID>VAT</cbc:ID> ")
                                    sXML.Append("    </cac:TaxScheme>")
                                    sXML.Append("</cac:ClassifiedTaxCategory>")

                                ElseIf Me.BS_ID() = 10 Or Me.BS_ID() = 11 Then

                                    'Isporuka unutar EU

                                    sXML.Append("<cac:ClassifiedTaxCategory>")
                                    sXML.Append("    <cbc:ID>K</cbc:ID> ")
                                    sXML.Append("    <cbc:Name>HR:K</cbc:Name> ")
                                    sXML.Append("    <cbc:Percent>0</cbc:Percent> ")
                                    sXML.Append("    <cac:TaxScheme> ")
                                    sXML.Append("        <cbc:ID>VAT</cbc:ID> ")
                                    sXML.Append("    </cac:TaxScheme>")
                                    sXML.Append("</cac:ClassifiedTaxCategory>")

                                ElseIf Me.BS_ID() = 16 Then

                                    'Izvoz

                                    sXML.Append("<cac:ClassifiedTaxCategory>")
                                    sXML.Append("    <cbc:ID>G</cbc:ID> ")
                                    sXML.Append("    <cbc:Name>HR:G</cbc:Name> ")
                                    sXML.Append("    <cbc:Percent>0</cbc:Percent> ")
                                    sXML.Append("    <cac:TaxScheme> ")
                                    sXML.Append("        <cbc:ID>VAT</cbc:ID> ")
                                    sXML.Append("    </cac:TaxScheme>")
                                    sXML.Append("</cac:ClassifiedTaxCategory>")

                                Else 'OSTALA OSLOBODJENJA

                                    sXML.Append("<cac:ClassifiedTaxCategory>")
                                    sXML.Append(" <cbc:ID>E</cbc:ID> ")
                                    sXML.Append("<cbc:Name>HR:E</cbc:Name> ")
                                    sXML.Append(" <cbc:Percent>0</cbc:Percent> ")
                                    sXML.Append(" <cbc:TaxExemptionReason>" & opis_S_stavki & "</cbc:TaxExemptionReason> ")

                                    sXML.Append(" <cac:TaxScheme> ")
                                    sXML.Append(" <cbc:ID>VAT</cbc:ID> ")
                                    sXML.Append("</cac:TaxScheme>")
                                    sXML.Append("</cac:ClassifiedTaxCategory>")
                                End If

                            End If

                        Else

                            'S i Z
                            sXML.Append("<cac:ClassifiedTaxCategory>")
                            ' Nonzero rate: category S with the line's own rate, e.g. 25 for a 25%
                            ' line.
                            sXML.Append("    <cbc:ID>S</cbc:ID> ")
                            sXML.Append("    <cbc:Percent>" & DoubleToStringDot(TAX_VALUE) & "</cbc:Percent> ")
                            sXML.Append("    <cac:TaxScheme> ")
                            sXML.Append("        <cbc:ID>VAT</cbc:ID> ")
                            sXML.Append("    </cac:TaxScheme>")
                            sXML.Append("</cac:ClassifiedTaxCategory>")
                        End If

                    End If


                    sXML.Append("  </cac:Item>")
                    sXML.Append("  <cac:Price>")
                    ' PriceAmount is the price of one unit. It keeps its sign, while the quantity
                    ' is negated on credit notes.
                    sXML.Append("    <cbc:PriceAmount currencyID=""" & G_Postavke_DB.BASE_VALUTA_ISO & """>" & DoubleToStringDot(net_ART_PRICE) & "</cbc:PriceAmount>")
                    ' BaseQuantity 1 states that PriceAmount refers to one unit of the line's unit
                    ' code.
                    sXML.Append("    <cbc:BaseQuantity unitCode=""" & mjera_code & """>" & DoubleToStringDot(1) & "</cbc:BaseQuantity>")
                    sXML.Append("  </cac:Price>")

                    If BS_ID() = 19 Then
                        sXML.Append(" </cac:CreditNoteLine>")
                    Else
                        sXML.Append("</cac:InvoiceLine>")
                    End If


                End If

            Next i


            ' The closing tag must match the root opened by the same BS_ID() test at the start.
            If BS_ID() = 19 Then
                'kraj
                sXML.Append("   </CreditNote>")
            Else
                sXML.Append("   </Invoice>")
            End If

            ' err now holds the full text, so the Catch can log the document that failed to parse.
            err = sXML.ToString
            ' LoadXml rejects malformed XML. A raw & or < in any field written unescaped ends here
            ' with an XmlException, which the Catch logs together with the text. Such fields
            ' include the attachment name and exemption reason.
            XMLDOC.LoadXml(err)
            Return XMLDOC


        Catch ex As System.Exception
            ' Logs err, which is empty unless parsing was reached, then throws a new exception
            ' that carries only the message. The original exception is not passed on as
            ' InnerException, so its stack trace is not kept.
            WriteTxt_eRN(err)
            Throw New System.Exception("Greška GetXML!  Greška: " & ex.Message)
        End Try

    End Function


End Class
