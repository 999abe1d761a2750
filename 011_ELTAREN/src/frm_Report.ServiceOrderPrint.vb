' Sets up a ReportViewer LocalReport to print a service order. The main print function first picks
' an RDLC template: an embedded one chosen by local settings, or an external file path. It then
' binds the order's article and header tables plus the settings table as data sources. Finally it
' builds one parameter list from the order, its partner company or contact, and global settings,
' and applies it in a single call. The two helper functions build formatted text blocks and return
' whatever they have assembled so far if an error occurs.
Imports Microsoft.Reporting.WinForms
Imports System.Security.Permissions
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Drawing
Imports DRATATO.mod_Language
Imports DRATATO.mod_Functions
Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

#Region "Service Prints"
    ''' <summary>
    ''' Configures the passed LocalReport for the order and returns True once data sources and
    ''' parameters are set. Any exception is shown in a message box and yields False, which leaves
    ''' the report partly configured.
    ''' </summary>
    Function SER_ISPIS_ServisniNalog(ByRef myReport As LocalReport, oSN As SER_Nalog) As Boolean
        Try
            Dim ReportName As String = ""
            ' With no custom template set, an embedded template is used. The A5 flag is checked
            ' first, so when A5 and no-price are both on, the A5 template wins. The no-price
            ' template applies only to the full-size layout.
            If G_Postavke_LOCAL.SER_PREDLOZAK_NALOG Is Nothing OrElse G_Postavke_LOCAL.SER_PREDLOZAK_NALOG.Trim = "" Then

                If G_Postavke_LOCAL.NALOG_PRIMKA_A5 Then
                    ReportName = "ELTAREN.rpt_ISPIS_ServisniNalog_A5.rdlc"
                Else
                    If G_Postavke_LOCAL.NALOG_NO_PRICE Then
                        ReportName = "ELTAREN.rpt_ISPIS_ServisniNalog_KOLICINA.rdlc"
                    Else
                        ReportName = "ELTAREN.rpt_ISPIS_ServisniNalog.rdlc"
                    End If
                End If


                myReport.ReportEmbeddedResource = ReportName
            Else
                ' A custom template is loaded from a file path. The embedded resource name is
                ' cleared so that ReportPath takes effect. External images are enabled so the
                ' template can show images stored outside the report.
                ReportName = G_Postavke_LOCAL.SER_PREDLOZAK_NALOG.Trim

                rptViewer.ProcessingMode = ProcessingMode.Local
                myReport.ReportEmbeddedResource = ""
                myReport.ReportPath = ReportName
                rptViewer.LocalReport.EnableExternalImages = True
            End If


            If ReportName = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            ' Collects the contact's work and mobile numbers for PARTNER_TELEFON. It stays empty
            ' when the order has no contact.
            Dim partnerPhone As String = ""

            Dim RDS As New ReportDataSource
            Dim myView As DataView
            ' The data source names must match the dataset names in the template. Clear runs
            ' before the first Add so that a repeated call does not stack duplicate sources. The
            ' article table is wrapped in a DataView, while the other two tables are passed
            ' directly.
            RDS.Name = "dtArtikli"
            myView = New DataView(oSN.dtArticals)
            RDS.Value = myView
            myReport.DataSources.Clear()
            myReport.DataSources.Add(RDS)


            RDS = New ReportDataSource
            RDS.Name = "dtZaglavlje"
            RDS.Value = oSN.dtZaglavlje
            myReport.DataSources.Add(RDS)

            RDS = New ReportDataSource
            RDS.Name = "dtPostavke"
            RDS.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(RDS)

            Dim rptParameters As New List(Of ReportParameter)

            ' The date format itself begins with an underscore, so the name looks like "SN__"
            ' followed by year, month and day. ReportViewer uses this name as the default file
            ' name on export, which is why illegal file-name characters are stripped.
            myReport.DisplayName = "SN_" & oSN.DATE_PRIJEM.ToString("_yyyy_MM_dd")
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            Dim partnerInfo As String = ""
            ' A COMPANY_ID of 0 means the order has no partner company. In that case the partner
            ' block stays empty here and may be filled from the contact below.
            If oSN.COMPANY_ID = 0 Then
                partnerInfo = ""
            Else
                Dim oPartner As New BASE_Company(oSN.COMPANY_ID, "")
                partnerInfo = CreateCompanyDetailPrint(True, oPartner, Nothing, False)
            End If
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            ' With no company, the contact supplies the whole partner block: name, address, OIB
            ' and phones. With a company, only the contact's name and communication lines are
            ' appended under the company details.
            If oSN.CONTACT_ID <> Nothing Then
                Dim oContact As New BASE_Contact(oSN.CONTACT_ID)
                If oSN.COMPANY_ID = 0 Then


                    Dim cityDef As String = ""
                    ' Street goes on its own line, and town and ZIP follow it after a comma. For
                    ' example, name "A", street "S", town "T" and ZIP "Z" give "A", a new line,
                    ' then "S, T, Z". Without a street the result is "A, T, Z". A ZIP is shown
                    ' only if there is a town.
                    partnerInfo = oSN.CONTACT_NAME
                    If oContact.Street <> "" Then
                        partnerInfo = partnerInfo & vbNewLine & oContact.Street
                    End If
                    If oContact.Town = "" Then
                        cityDef = ""
                    Else
                        cityDef = oContact.Town
                        If oContact.ZIP <> "" Then
                            cityDef = cityDef & ", " & oContact.ZIP
                        End If
                    End If
                    If cityDef = "" Then
                        partnerInfo = partnerInfo
                    Else
                        partnerInfo = partnerInfo & ", " & cityDef
                    End If

                    If oContact.OIB <> "" Then
                        partnerInfo = partnerInfo & vbNewLine & "OIB: " & oContact.OIB

                    End If
                    ' Work and home numbers share one line separated by " , ", even when one of
                    ' them is empty. Only the work number goes into partnerPhone, so a contact
                    ' with just a home phone leaves partnerPhone empty at this point.
                    If oContact.PhoneWork <> "" Or oContact.PhoneHome <> "" Then
                        partnerInfo = partnerInfo & vbNewLine & "Telefon: " & oContact.PhoneWork & " , " & oContact.PhoneHome
                        partnerPhone = (partnerPhone & oContact.PhoneWork).Trim
                    End If
                    If oContact.PhoneMobile <> "" Then
                        partnerInfo = partnerInfo & vbNewLine & "Mobitel: " & oContact.PhoneMobile
                        ' Trim removes the leading line break when no work number came before, so
                        ' partnerPhone never starts with an empty line.
                        partnerPhone = (partnerPhone & vbNewLine & oContact.PhoneMobile).Trim
                    End If
                    If oContact.FAX <> "" Then
                        partnerInfo = partnerInfo & vbNewLine & "FAX: " & oContact.FAX
                    End If
                    If oContact.Email <> "" Then
                        partnerInfo = partnerInfo & vbNewLine & "e-Mail: " & oContact.Email
                    End If
                Else
                    ' Street, town and OIB are not repeated here because the company details
                    ' already supply them.
                    partnerInfo = partnerInfo & vbNewLine & "Kontakt osoba: " & oSN.CONTACT_NAME

                    If oContact.PhoneWork <> "" Or oContact.PhoneHome <> "" Then
                        partnerInfo = partnerInfo & vbNewLine & "Telefon: " & oContact.PhoneWork & " , " & oContact.PhoneHome
                        partnerPhone = (partnerPhone & vbNewLine & oContact.PhoneWork).Trim
                    End If
                    If oContact.PhoneMobile <> "" Then
                        partnerInfo = partnerInfo & vbNewLine & "Mobitel: " & oContact.PhoneMobile
                        partnerPhone = (partnerPhone & vbNewLine & oContact.PhoneMobile).Trim
                    End If
                    If oContact.FAX <> "" Then
                        partnerInfo = partnerInfo & vbNewLine & "FAX: " & oContact.FAX
                    End If
                    If oContact.Email <> "" Then
                        partnerInfo = partnerInfo & vbNewLine & "e-Mail: " & oContact.Email
                    End If

                End If
            End If


            Dim OfferDesrpt As String = G_Postavke_DB.OFFER_DESCRIPTION


            ' The third argument marks each parameter as visible. PARTNER_MAIL is always sent
            ' empty, and the contact's e-mail appears only inside PARTNER_NAZIV.
            rptParameters.Add(New ReportParameter("PARTNER_NAZIV", partnerInfo, True))
            rptParameters.Add(New ReportParameter("PARTNER_TELEFON", partnerPhone, True))
            rptParameters.Add(New ReportParameter("PARTNER_MAIL", "", True))

            Dim COMPANY As String = G_Postavke_DB.COMPANY.CompanyName
            Dim COMPANY_DATA_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim COMPANY_DATA_B2 As String = G_Postavke_DB.COMPANY_DATA_B2

            rptParameters.Add(New ReportParameter("COMPANY", COMPANY, True))
            rptParameters.Add(New ReportParameter("COMPANY_DATA_B1", COMPANY_DATA_B1, True))
            rptParameters.Add(New ReportParameter("COMPANY_DATA_B2", COMPANY_DATA_B2, True))


            rptParameters.Add(New ReportParameter("SERVIS_UVJET", G_Postavke_DB.SER_FIX_CONDITIONS, True))

            rptParameters.Add(New ReportParameter("DATE_PRIJEM", DateToString(oSN.DATE_PRIJEM, True), True))
            rptParameters.Add(New ReportParameter("DATE_ZAVRSETAK", DateToString(oSN.DATE_FINISHED, True), True))
            ' The notification date is sent under two names, DATE_OBAVJEST and DATE_OBAVJESTI,
            ' with the same value, so templates can use either.
            rptParameters.Add(New ReportParameter("DATE_OBAVJEST", DateToString(oSN.DATE_OBAVIJESTI, False), True))
            rptParameters.Add(New ReportParameter("DATE_PREUZIMANJA", DateToString(oSN.DATE_PICK_UP, False), True))

            rptParameters.Add(New ReportParameter("DATE_OBAVJESTI", DateToString(oSN.DATE_OBAVIJESTI, False), True))
            rptParameters.Add(New ReportParameter("NALOG_BROJ", oSN.BROJNALOGA, True))

            Dim DescriptionPredmeta As String = GetPredmetServisaDescription(oSN)
            rptParameters.Add(New ReportParameter("NALOG_PREDMET", DescriptionPredmeta, True))
            rptParameters.Add(New ReportParameter("LOCATION", oSN.LOKACIJA, True))
            rptParameters.Add(New ReportParameter("NALOG_PREDMET_MODEL", oSN.PROIZVOD_MODEL, True))
            rptParameters.Add(New ReportParameter("NALOG_PREDMET_SERIJSKI_BROJ", oSN.PROIZVOD_SERIJSKI_BROJ, True))
            rptParameters.Add(New ReportParameter("NALOG_PRILOZI", oSN.PRILOZI, True))
            rptParameters.Add(New ReportParameter("NALOG_OPIS", oSN.OPIS_KVARA, True))
            rptParameters.Add(New ReportParameter("NALOG_NAPOMENA", oSN.NAPOMENA, True))

            rptParameters.Add(New ReportParameter("NALOG_STATUS", oSN.STATUS, True))
            rptParameters.Add(New ReportParameter("NALOG_VRSTA", oSN.VRSTA, True))
            ' The counter value is sent as a plain CStr without grouping. The subject text built
            ' below formats it with thousands separators instead.
            rptParameters.Add(New ReportParameter("NALOG_BROJAC", CStr(oSN.KM), True))
            rptParameters.Add(New ReportParameter("DATE_PREDMET_KUPNJA", DateToString(oSN.DATE_PREDMET_KUPNJA, False), True))
            rptParameters.Add(New ReportParameter("NALOG_RACUN", oSN.BILL_LABEL, True))

            ' When the user-display setting is 1 and the creating user's label is not blank, the
            ' label is printed. Otherwise the full user value is used. The same rule applies to
            ' the user who did the work.
            If G_Postavke_LOCAL.SER_ISPIS_KORISNIK_INDEX = 1 And (oSN.USER_CREATED_OZNAKA.Trim <> "") Then
                rptParameters.Add(New ReportParameter("NALOG_ZAPRIMIO", oSN.USER_CREATED_OZNAKA, True))
            Else
                rptParameters.Add(New ReportParameter("NALOG_ZAPRIMIO", oSN.USER_CREATED, True))
            End If

            If G_Postavke_LOCAL.SER_ISPIS_KORISNIK_INDEX = 1 And oSN.USER_ODRADIO_OZNAKA.Trim <> "" Then
                rptParameters.Add(New ReportParameter("NALOG_ODRADIO", oSN.USER_ODRADIO_OZNAKA, True))
            Else
                rptParameters.Add(New ReportParameter("NALOG_ODRADIO", oSN.USER_ODRADIO, True))
            End If

            ' The logo is sent as a Base64 string of its bytes for the template to decode. It is
            ' sent empty when there are no logo bytes or when logo printing is off.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or Not G_Postavke_DB.FIN_PRINT_LOGO = True Then
                rptParameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim COMPANY_LOGO As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                rptParameters.Add(New ReportParameter("COMPANY_LOGO", COMPANY_LOGO, True))
            End If


            rptParameters.Add(New ReportParameter("PRIJEMNI_BROJ", oSN.PRIJAMNI_BROJ, True))

            ' A stored value of 0 means no custom header colour, so Gainsboro is used. Any other
            ' value is read as an ARGB integer and turned into an HTML colour. For example,
            ' &HFF336699 becomes "#336699", because the alpha channel is dropped.
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                rptParameters.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                rptParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If


            ' IS_IN_PDV is "False" only when the company is outside the VAT system and the order's
            ' PDV is 0. If either condition fails, it is "True".
            If Not G_Postavke_DB.FIN_IS_IN_PDV And oSN.PDV = 0 Then
                rptParameters.Add(New ReportParameter("IS_IN_PDV", CStr(False), True))
            Else
                rptParameters.Add(New ReportParameter("IS_IN_PDV", CStr(True), True))
            End If

            ' When barcode printing is off, IMG_BARCODE is not set at all, and the template falls
            ' back to its own default. When it is on, the barcode encodes the order number at 560
            ' by 90.
            If G_Postavke_DB.SER_PRINT_BARCODE = True Then
                Dim barcodeImagePath As String

                barcodeImagePath = GetBarCodeImageString(oSN.BROJNALOGA, 560, 90, False)

                rptParameters.Add(New ReportParameter("IMG_BARCODE", barcodeImagePath, True))
            End If


            ' Passes the item-code visibility as the string "1" or "0".
            If IspisSifraOnSkladisniDokument() Then
                rptParameters.Add(New ReportParameter("PRINT_SIFRA", CStr(1), True))
            Else
                rptParameters.Add(New ReportParameter("PRINT_SIFRA", CStr(0), True))
            End If


            ' All parameters are applied in one call. Any error raised while setting them lands in
            ' the Catch below and makes the function return False.
            myReport.SetParameters(rptParameters)

            Return True


        Catch ex As Exception
            ' The inner exception's message is shown when one exists; otherwise the exception's
            ' own message is shown.
            If ex.InnerException IsNot Nothing Then
                MessageBox.Show(ex.InnerException.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Builds the multi-line "subject of service" text. For an order linked to a vehicle (VOZILO_ID
    ''' &gt; 0) it lists the vehicle's details; otherwise it lists the product's equipment, model
    ''' and serial number. Each vehicle label starts as a default text and is put in txValue, which
    ''' is passed with a key to SetControlStaticText. Whatever txValue holds afterwards is printed.
    ''' Errors are swallowed, and the text built up to that point is returned.
    ''' </summary>
    Function GetPredmetServisaDescription(ByRef _SN As SER_Nalog) As String
        Dim RVAL As String = ""
        Try

            If _SN.VOZILO_ID > 0 Then

                Dim ovoz As New cls_Vozilo(_SN.VOZILO_ID)
                Dim tx As String
                Dim txValue As Object

                ' Registration and chassis number share the first line, joined with ", ". For
                ' example, registration "AB" and chassis "X" with the default labels give
                ' "Registracija: AB, Broj šasije: X".
                If ovoz.REGISTRACIJA <> "" Then
                    tx = "Registracija:"
                    txValue = tx
                    SetControlStaticText(txValue, "SER_PREDMET_REGIST", True)
                    tx = CStr(txValue)
                    RVAL = tx & " " & ovoz.REGISTRACIJA
                End If
                If ovoz.SASIJA <> "" Then
                    tx = "Broj šasije:"
                    txValue = tx
                    SetControlStaticText(txValue, "SER_PREDMET_BR_SASIJE", True)
                    tx = CStr(txValue)
                    RVAL = If(RVAL = "", "", RVAL & ", ") & tx & " " & ovoz.SASIJA
                End If
                ' Make and model form a pair: the first non-empty one starts a new line, and the
                ' model is appended with ", " only after a make. If no registration or chassis was
                ' added, the text begins with a line break.
                If ovoz.MARKA <> "" Then
                    tx = "Marka:"
                    txValue = tx
                    SetControlStaticText(txValue, "SER_PREDMET_MARKA", True)
                    tx = CStr(txValue)
                    RVAL = RVAL & vbNewLine & tx & " " & ovoz.MARKA
                    If ovoz.MODEL <> "" Then
                        tx = "Model:"
                        txValue = tx
                        SetControlStaticText(txValue, "SER_PREDMET_MODEL", True)
                        tx = CStr(txValue)
                        RVAL = RVAL & ", " & tx & " " & ovoz.MODEL
                    End If

                Else
                    If ovoz.MODEL <> "" Then
                        tx = "Model:"
                        txValue = tx
                        SetControlStaticText(txValue, "SER_PREDMET_MODEL", True)
                        tx = CStr(txValue)
                        RVAL = RVAL & vbNewLine & tx & " " & ovoz.MODEL
                    End If
                End If
                ' Engine, volume and power follow the same chaining rule. The first non-empty
                ' value opens a new line, and later ones are appended with ", ". For example, an
                ' empty engine with CCM "1600" and KW "85" gives one new line reading "Obujam u
                ' ccm: 1600, Snaga u kW: 85".
                If ovoz.MOTOR <> "" Then
                    tx = "Motor:"
                    txValue = tx
                    SetControlStaticText(txValue, "SER_PREDMET_MOTOR", True)
                    tx = CStr(txValue)
                    RVAL = RVAL & vbNewLine & tx & " " & ovoz.MOTOR.ToString
                    If ovoz.CCM <> "" Then
                        tx = "Obujam u ccm:"
                        txValue = tx
                        SetControlStaticText(txValue, "SER_PREDMET_OBUJAM", True)
                        tx = CStr(txValue)
                        RVAL = RVAL & ", " & tx & " " & ovoz.CCM
                    End If
                    If ovoz.KW <> "" Then
                        tx = "Snaga u kW:"
                        txValue = tx
                        SetControlStaticText(txValue, "SER_PREDMET_SNAGA", True)
                        tx = CStr(txValue)
                        RVAL = RVAL & ", " & tx & " " & ovoz.KW
                    End If
                Else
                    If ovoz.CCM <> "" Then
                        tx = "Obujam u ccm:"
                        txValue = tx
                        SetControlStaticText(txValue, "SER_PREDMET_OBUJAM", True)
                        tx = CStr(txValue)
                        RVAL = RVAL & vbNewLine & tx & " " & ovoz.CCM
                        If ovoz.KW <> "" Then
                            tx = "Snaga u kW:"
                            txValue = tx
                            SetControlStaticText(txValue, "SER_PREDMET_SNAGA", True)
                            tx = CStr(txValue)
                            RVAL = RVAL & ", " & tx & " " & ovoz.KW
                        End If
                    Else
                        If ovoz.KW <> "" Then
                            tx = "Snaga u kW:"
                            txValue = tx
                            SetControlStaticText(txValue, "SER_PREDMET_SNAGA", True)
                            tx = CStr(txValue)
                            RVAL = RVAL & vbNewLine & tx & " " & ovoz.KW
                        End If
                    End If
                End If
                ' The year of manufacture is added only when it differs from its type's default
                ' value. The two dates below follow the same rule.
                If ovoz.GODISTE <> Nothing Then
                    tx = "Godina proizvodnje:"
                    txValue = tx
                    SetControlStaticText(txValue, "SER_PREDMET_GODINA", True)
                    tx = CStr(txValue)
                    RVAL = RVAL & vbNewLine & tx & " " & ovoz.GODISTE.ToString
                End If
                ' Tyres and colour use the same pair rule as make and model: colour joins the
                ' tyres line, or opens its own line when there is no tyre entry.
                If ovoz.GUME <> "" Then
                    tx = "Gume:"
                    txValue = tx
                    SetControlStaticText(txValue, "SER_PREDMET_GUME", True)
                    tx = CStr(txValue)
                    RVAL = RVAL & vbNewLine & tx & " " & ovoz.GUME.ToString
                    If ovoz.BOJA <> "" Then
                        tx = "Boja:"
                        txValue = tx
                        SetControlStaticText(txValue, "SER_PREDMET_BOJA", True)
                        tx = CStr(txValue)
                        RVAL = RVAL & ", " & tx & " " & ovoz.BOJA.ToString
                    End If
                Else
                    If ovoz.BOJA <> "" Then
                        tx = "Boja:"
                        txValue = tx
                        SetControlStaticText(txValue, "SER_PREDMET_BOJA", True)
                        tx = CStr(txValue)
                        RVAL = RVAL & vbNewLine & tx & " " & ovoz.BOJA.ToString
                    End If
                End If

                If ovoz.DATUM_PRVA_TRGISTRACIJA <> Nothing Then
                    tx = "Datum prve registracije:"
                    txValue = tx
                    SetControlStaticText(txValue, "SER_PREDMET_DATE_FIRST_REGISTRATION", True)
                    tx = CStr(txValue)
                    RVAL = RVAL & vbNewLine & tx & " " & DateToString(ovoz.DATUM_PRVA_TRGISTRACIJA, False)
                End If

                If ovoz.TEHNICKI <> Nothing Then
                    tx = "Zadnji tehnički pregled:"
                    txValue = tx
                    SetControlStaticText(txValue, "SER_PREDMET_DATE", True)
                    tx = CStr(txValue)
                    RVAL = RVAL & vbNewLine & tx & " " & DateToString(ovoz.TEHNICKI, False)
                End If

                If ovoz.NAPOMENA <> "" Then
                    tx = "Napomena:"
                    txValue = tx
                    SetControlStaticText(txValue, "BASE_NAPOMENA", True)
                    tx = CStr(txValue)
                    RVAL = RVAL & vbNewLine & tx & " " & ovoz.NAPOMENA
                End If

                ' The counter line appears when the order-type setting is 1 or the order has a
                ' positive KM. With setting 1 and KM 0, the label prints with an empty value. The
                ' format uses the current culture, so 12345.5 shows as "12,345.5" in en-US and
                ' "12.345,5" in hr-HR.
                If G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 1 Or _SN.KM > 0 Then


                    tx = "Kilometri:"
                    Dim OKM As String = ""
                    txValue = tx
                    SetControlStaticText(txValue, "SER_PREDMET_STANJE_BROJILA", True)
                    tx = CStr(txValue)
                    If _SN.KM > 0 Then
                        OKM = _SN.KM.ToString("#,##0.##")
                    Else
                        OKM = ""
                    End If
                    RVAL = RVAL & vbNewLine & tx & " " & OKM
                End If
            Else
                ' Products without a vehicle start from the equipment text. Model and serial
                ' number each get their own line with fixed labels that are not passed through
                ' SetControlStaticText.
                RVAL = _SN.PROIZVOD_OPREMA
                If _SN.PROIZVOD_MODEL <> "" Then
                    RVAL = RVAL & vbNewLine & "Model: " & _SN.PROIZVOD_MODEL
                End If
                If _SN.PROIZVOD_SERIJSKI_BROJ <> "" Then
                    RVAL = RVAL & vbNewLine & "Serijski broj: " & _SN.PROIZVOD_SERIJSKI_BROJ
                End If

            End If

        Catch ex As Exception
        End Try
        Return RVAL

    End Function

    ''' <summary>
    ''' Returns the company header text. A non-empty COMPANY_DATA_B1 is used as it stands. Otherwise
    ''' the header is assembled from the company record: name, street, postal code and city, OIB,
    ''' and account number. Without a company, or on error, an empty string is returned.
    ''' </summary>
    Function GetReportHeader() As String
        Dim RVAL As String = ""
        Try
            Dim RepH As String = G_Postavke_DB.COMPANY_DATA_B1
            If RepH <> "" Then
                RVAL = RepH
            Else
                If G_Postavke_DB.COMPANY IsNot Nothing Then

                    RVAL = G_Postavke_DB.COMPANY.CompanyName & vbNewLine & G_Postavke_DB.COMPANY.ADDRES_STREET
                    ' Trim runs before each append so that an empty field does not leave a blank
                    ' line. For example, an empty street leaves the name followed by a line break,
                    ' and Trim cuts that break before the postal line is added.
                    RVAL = RVAL.Trim & vbNewLine & G_Postavke_DB.COMPANY.ADDRES_POSTALCODE & " " & G_Postavke_DB.COMPANY.ADDRESS_CITY
                    RVAL = RVAL.Trim & vbNewLine & "OIB: " & G_Postavke_DB.COMPANY.OIB
                    RVAL = RVAL.Trim & vbNewLine & "Žiro rn.: " & G_Postavke_DB.COMPANY.ACCOUNT_NUMBER

                End If
            End If

        Catch ex As Exception

        End Try
        Return RVAL
    End Function

#End Region

    Private Sub rptViewer_RenderingComplete(sender As Object, e As RenderingCompleteEventArgs) Handles rptViewer.RenderingComplete
    End Sub

End Class
