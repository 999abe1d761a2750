' Turns imported article data into inserted article records, and writes document items out as
' semicolon-delimited text files. The two CreateNewArticle functions take data from either a
' DataRow read by column position or a fixed-width text line. Each fills in a unit, the default
' tax and active flags, derives the retail price from the net price or the reverse, inserts the
' article and returns its ArticleID. The two Export subs write a header line and then one line per
' DataTable row. Field order must match the header; the delimiter inside text becomes a comma,
' newlines become *!*, flags become 1/0 and numbers use a comma decimal. The methods share no
' state of their own beyond the global settings G_Postavke_DB and G_ConString.
Imports System.Security.Cryptography
Imports System.Text
Imports System.Web
Imports Newtonsoft.Json
Imports DRATATO

Partial Public Module mod_Functions

    ''' <summary>
    ''' Creates an article from a DataRow whose fields are taken by position. On any exception the
    ''' error is swallowed and the function still returns oArt.ArticleID.
    ''' </summary>
    Public Function CreateNewArticle_MB62(ByVal oRow As DataRow) As Integer
        Dim oArt As New FIN_Artical
        Dim oFinDB As New DAL_DB_FINANCE(G_ConString)
        Dim oDB As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            ' Column 10 is the code and column 11 the name. A name that is blank after trimming
            ' falls back to the code.
            oArt.SIFRA = oRow(10)
            oArt.NAZIV = oRow(11)
            If oArt.NAZIV.Trim = "" Then oArt.NAZIV = oArt.SIFRA

            ' Runs after the fallback, so a code used as the name also passes through
            ' CheckCroatian.
            oArt.NAZIV = CheckCroatian(oArt.NAZIV)

            oArt.DRZAVA_PORJEKLA = oRow(13)
            oArt.SIFRA_DOBAVLJACA = oRow(14)

            Dim sMjera As String = 1
            If sMjera = 1 Then
                oArt.MJERA = "KOM"
            ElseIf sMjera = 2 Then
                oArt.MJERA = "KG"
            ElseIf sMjera = 3 Then
                oArt.MJERA = "m"
            ElseIf sMjera = 4 Then
                oArt.MJERA = "m3"
            ElseIf sMjera = 5 Then
                oArt.MJERA = "m2"
            Else
                oArt.MJERA = "KOM"
            End If


            ' The article always gets the configured default tax. BASE_TAX loads that tax so its
            ' IZNOS_PDV and IZNOS_PNP percentages can drive the price derivation below.
            oArt.TAXES_ID = G_Postavke_DB.DEFAULT_TAX_ID
            Dim oTax As New DRATATO.BASE_TAX(oArt.TAXES_ID)

            ' Comparing with Nothing tests for the type's default value, so an unset packaging
            ' quantity becomes 1.
            If oArt.ART_PAKIRANJE = Nothing Then oArt.ART_PAKIRANJE = 1

            ' When only the net price is known, the retail price is net times one plus both tax
            ' percentages, plus the return fee. Example: PRICE 100, PDV 25, PNP 0 and fee 0,5 give
            ' MPC 100 * 1,25 + 0,5 = 125,5.
            If oArt.MPC = 0 And Not oArt.PRICE = 0 Then
                oArt.MPC = oArt.PRICE * (1 + oTax.IZNOS_PDV / 100 + oTax.IZNOS_PNP / 100) + oArt.POVRATNA_NAKNADA
            End If

            ' This is the inverse of the step above and runs only when the net price is still
            ' zero. Example: MPC 125,5, fee 0,5 and PDV 25 give (125,5 - 0,5) * 100 / 125 = 100.
            ' If both prices are zero or both are set, neither block changes anything.
            If Not oArt.MPC = 0 And oArt.PRICE = 0 Then
                oArt.PRICE = (oArt.MPC - oArt.POVRATNA_NAKNADA) * 100 / (100 + oTax.IZNOS_PDV + oTax.IZNOS_PNP)
            End If

            ' An article that is neither IS_USLUGA nor IS_MATERIJAL is marked IS_ROBA, so it
            ' always ends up in at least one category.
            If oArt.IS_USLUGA = False And oArt.IS_MATERIJAL = False Then
                oArt.IS_ROBA = True
            End If

            oArt.ISACTIVE = True

            ' ArticleID is read after Insert so that the caller gets the identifier of the stored
            ' record.
            oArt.Insert()
            CreateNewArticle_MB62 = oArt.ArticleID
        Catch ex As Exception
            CreateNewArticle_MB62 = oArt.ArticleID
        End Try
    End Function

    ''' <summary>
    ''' Creates an article from one fixed-width text line. The code, name and unit digit come from
    ''' fixed character positions. The same price, tax and flag rules as CreateNewArticle_MB62 then
    ''' apply, and the article code is set to SIFRA_DOBAVLJACA.
    ''' </summary>
    Public Function CreateNewArticle_MB6(ByVal oLine As String) As Integer
        Dim oArt As New FIN_Artical
        Dim oFinDB As New DAL_DB_FINANCE(G_ConString)
        Dim oDB As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            ' The code comes from characters 31 to 49 and the name from characters 182 to 206. A
            ' line shorter than 207 characters makes Substring throw, so control goes to the Catch
            ' without an insert.
            Dim SIFRAPROIZVODJACA As String = oLine.Substring(31, 19)
            oArt.NAZIV = oLine.Substring(182, 25)
            oArt.NAZIV = CheckCroatian(oArt.NAZIV)

            Dim SifraResource As String
            Dim sJedinicnaMjera As String
            Dim sMPC As String
            Dim sVPC As String
            Dim RasoInd1 As String
            Dim RasoInd2 As String
            Dim RasoInd3 As String

            If SIFRAPROIZVODJACA.Length > 9 Then
                SIFRAPROIZVODJACA = SIFRAPROIZVODJACA.Trim
                ' A single Replace pass only halves runs of spaces: four spaces become two, and
                ' Split then yields an empty token between them.
                SIFRAPROIZVODJACA = SIFRAPROIZVODJACA.Replace("  ", " ")
                Dim t() As String = SIFRAPROIZVODJACA.Split(" ")


                ' The first token needs at least nine characters, or Substring throws. Example:
                ' "A12345678" gives SifraResource "A", sVPC "123" from positions 1-3, RasoInd1
                ' "45" from positions 4-5 and sMPC "678" from positions 6-8.
                SifraResource = t(0).Substring(0, 1)
                sMPC = t(0).Substring(6, 3)
                sVPC = t(0).Substring(1, 3)
                RasoInd1 = t(0).Substring(4, 2)


                ' The second token gives RasoInd2 from its first two characters and RasoInd3 from
                ' its next two, each only when it is long enough. For "WXYZ" these are "WX" and
                ' "YZ".
                If t.Length > 1 Then
                    If t(1).Trim.Length > 1 Then
                        RasoInd2 = t(1).Substring(0, 2)
                    Else
                        RasoInd2 = ""
                    End If
                    If t(1).Trim.Length > 3 Then
                        RasoInd3 = t(1).Substring(2, 2)
                    Else
                        RasoInd3 = ""
                    End If
                Else
                    ' RasoInd3 is left unassigned here. As Nothing it concatenates as an empty
                    ' string in the assembly below.
                    RasoInd2 = ""
                End If

                If t.Length > 2 Then
                    sJedinicnaMjera = t(2)
                Else
                    sJedinicnaMjera = ""
                End If

                ' For codes starting with "A" the parts are reordered. "A12345678 WXYZ KG" becomes
                ' "A" & "678" & "123" & "WX" & "45" & "KG" & "YZ" = "A678123WX45KGYZ".
                If SifraResource = "A" Then
                    oArt.SIFRA_DOBAVLJACA = SifraResource & sMPC & sVPC & RasoInd2 & RasoInd1 & sJedinicnaMjera & RasoInd3
                Else
                    ' Any other first letter keeps only the first token. Everything after the
                    ' first space is dropped.
                    oArt.SIFRA_DOBAVLJACA = t(0).Trim
                End If
            Else
                oArt.SIFRA_DOBAVLJACA = SIFRAPROIZVODJACA.Trim
            End If


            ' The single character at position 60 is compared with integers, so it is converted to
            ' a number first. Digits 1-5 map to units, other digits fall back to KOM, and a
            ' non-numeric character throws into the Catch.
            Dim sMjera As String = oLine.Substring(60, 1)
            If sMjera = 1 Then
                oArt.MJERA = "KOM"
            ElseIf sMjera = 2 Then
                oArt.MJERA = "KG"
            ElseIf sMjera = 3 Then
                oArt.MJERA = "m"
            ElseIf sMjera = 4 Then
                oArt.MJERA = "m3"
            ElseIf sMjera = 5 Then
                oArt.MJERA = "m2"
            Else
                oArt.MJERA = "KOM"
            End If


            oArt.TAXES_ID = G_Postavke_DB.DEFAULT_TAX_ID
            Dim oTax As New DRATATO.BASE_TAX(oArt.TAXES_ID)
            ' The article code is a copy of the code built above, so both fields hold the same
            ' value.
            oArt.SIFRA = oArt.SIFRA_DOBAVLJACA
            If oArt.ART_PAKIRANJE = Nothing Then oArt.ART_PAKIRANJE = 1

            If oArt.MPC = 0 And Not oArt.PRICE = 0 Then
                oArt.MPC = oArt.PRICE * (1 + oTax.IZNOS_PDV / 100 + oTax.IZNOS_PNP / 100) + oArt.POVRATNA_NAKNADA
            End If

            If Not oArt.MPC = 0 And oArt.PRICE = 0 Then
                oArt.PRICE = (oArt.MPC - oArt.POVRATNA_NAKNADA) * 100 / (100 + oTax.IZNOS_PDV + oTax.IZNOS_PNP)
            End If

            If oArt.IS_USLUGA = False And oArt.IS_MATERIJAL = False Then
                oArt.IS_ROBA = True
            End If

            oArt.ISACTIVE = True

            oArt.Insert()
            CreateNewArticle_MB6 = oArt.ArticleID
        Catch ex As Exception
            CreateNewArticle_MB6 = oArt.ArticleID
        End Try
    End Function

    ''' <summary>
    ''' Writes one line per row of oDT, with document, partner and item fields in the column order
    ''' of the header. A failure to open the file is reported and ends the sub before anything is
    ''' written. Any later failure closes the file, resets the cursor and shows the message.
    ''' </summary>
    Public Sub Export_SkladDoc_ToTelravoDocument(ByVal sPath As String, ByVal oDT As DataTable)
        Dim objWriter As System.IO.StreamWriter 'upisivac

        Dim sHEADER As String

        Dim sLine As String
        Dim data As String
        Dim sDelimeter As String = ";"

        Try
            Try
                ' Passing False overwrites an existing file. Code page 1250 fixes the byte
                ' encoding of the text regardless of the system default.
                objWriter = New System.IO.StreamWriter(sPath, False, System.Text.Encoding.GetEncoding(1250))
            Catch ex As Exception
                DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                Exit Sub
            End Try

            Try
            ' A new culture built with useUserOverride False ignores the user's regional settings.
            ' With a comma separator and no grouping, a value such as 1234.5 is written as 1234,5,
            ' which keeps numbers from clashing with the semicolon delimiter.
            Dim myCultureInfo As New System.Globalization.CultureInfo("hr-HR", False)
            Dim nfi As System.Globalization.NumberFormatInfo = myCultureInfo.NumberFormat
            nfi.NumberDecimalSeparator = ","
            nfi.NumberGroupSeparator = ""
            nfi.NumberDecimalDigits = 6

            ' The header has 31 columns, and each row must write its fields in exactly this order,
            ' since columns are identified only by position.
            sHEADER = "BASE_VALUTA_ISO;DOC_LABEL;DOC_DATE;COMPANY_NAME;COMPANY_OIB;COMPANY_CITY;COMPANY_STREET;COMPANY_POSTALCODE;COMPANY_COUNTRY;ART_SIFRA;ART_BAR_KOD;ART_NAZIV;ART_MJERA;ART_IS_USLUGA;ART_IS_ROBA;ART_IS_MATERIJAL;ART_IS_KOMISIJA;ART_POVRATNA_NAKNADA;ART_PP_PERCENTAGE;ART_GROUP;STAVKA_COUNT;PRICE_NABAVA;TAX_VALUE;TAX_PNP_VALUE;TAX_IS_PP_MARZA;STAVKA_DISCOUNT;STAVKA_PRODAJNI_MPC;STAVKA_PPRODAJNI_VPC;STAVKA_OPIS;SDS_PRICE_STAVKA_TOTAL;ART_SIFRA_DOBAVLJACA"
            objWriter.WriteLine(sHEADER)

            For ii As Integer = 0 To oDT.Rows.Count - 1
                ' The amounts are in the program's own currency, which the offer import checks.
                sLine = G_Postavke_DB.BASE_VALUTA_ISO & sDelimeter
                data = ""

                ' Documents with SDZ_DOCUMENT_ID 1 or 5 put the partner's document name in
                ' DOC_LABEL. All others use their own SDZ_LABEL.
                If GetValue(oDT.Rows(ii), "SDZ_DOCUMENT_ID") = 1 Or GetValue(oDT.Rows(ii), "SDZ_DOCUMENT_ID") = 5 Then
                    data = GetStringValue(oDT.Rows(ii), "SDZ_PARTNER_DOCUMENT_NAME")
                Else
                    data = GetStringValue(oDT.Rows(ii), "SDZ_LABEL")
                End If

                sLine = sLine & data & sDelimeter

                ' The date is written as eight digits, year then month then day, with no
                ' separators.
                Dim sDate As Date = GetValue(oDT.Rows(ii), "SDZ_DATE_DOCUMENT")
                data = sDate.ToString("yyyyMMdd")
                sLine = sLine & data & sDelimeter


                ' For SDZ_DOCUMENT_ID 2 the company columns hold the program's own company from
                ' the settings, not the row's partner. The address columns below still come from
                ' the row.
                If GetValue(oDT.Rows(ii), "SDZ_DOCUMENT_ID") = 2 Then

                    data = G_Postavke_DB.COMPANY.CompanyName.Replace(sDelimeter, ",")
                    sLine = sLine & data & sDelimeter

                    data = G_Postavke_DB.COMPANY.OIB
                    sLine = sLine & data & sDelimeter

                Else

                    data = GetStringValue(oDT.Rows(ii), "CompanyName").Replace(sDelimeter, ",")
                    sLine = sLine & data & sDelimeter

                    data = GetStringValue(oDT.Rows(ii), "OIB")
                    sLine = sLine & data & sDelimeter
                End If

                data = GetStringValue(oDT.Rows(ii), "ADDRESS_CITY").Replace(sDelimeter, ",")
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "ADDRES_STREET").Replace(sDelimeter, ",")
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "ADDRES_POSTALCODE").Replace(sDelimeter, ",")
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "ADDRES_COUNTRY").Replace(sDelimeter, ",")
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "ART_SIFRA")
                sLine = sLine & data.Replace(sDelimeter, ",") & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "ART_BAR_KOD")
                sLine = sLine & data.Replace(sDelimeter, ",") & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "ART_NAZIV")
                sLine = sLine & data.Replace(sDelimeter, ",") & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "ART_MJERA")
                sLine = sLine & data & sDelimeter

                ' Flags are written as 1 or 0, not True/False, so the output does not depend on
                ' language settings.
                Dim pom As Boolean = GetValue(oDT.Rows(ii), "ART_IS_USLUGA")
                If pom = True Then
                    data = "1"
                Else
                    data = "0"
                End If
                sLine = sLine & data & sDelimeter

                pom = GetValue(oDT.Rows(ii), "ART_IS_ROBA")
                If pom = True Then
                    data = "1"
                Else
                    data = "0"
                End If
                sLine = sLine & data & sDelimeter

                pom = GetValue(oDT.Rows(ii), "ART_IS_MATERIJAL")
                If pom = True Then
                    data = "1"
                Else
                    data = "0"
                End If
                sLine = sLine & data & sDelimeter

                pom = GetValue(oDT.Rows(ii), "ART_IS_KOMISIJA")
                If pom = True Then
                    data = "1"
                Else
                    data = "0"
                End If
                sLine = sLine & data & sDelimeter

                Dim vrijednost As Double = GetValue(oDT.Rows(ii), "ART_POVRATNA_NAKNADA")
                data = vrijednost.ToString(nfi)
                sLine = sLine & data & sDelimeter

                vrijednost = GetValue(oDT.Rows(ii), "ART_PP_PERCENTAGE")
                data = vrijednost.ToString(nfi)
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "AG_NAME")
                sLine = sLine & data.Replace(sDelimeter, ",") & sDelimeter

                ' The string value is converted to Double implicitly, using the current culture's
                ' parsing rules. Only the output format uses nfi.
                vrijednost = GetStringValue(oDT.Rows(ii), "SDS_COUNT")
                data = vrijednost.ToString(nfi)
                sLine = sLine & data & sDelimeter


                vrijednost = GetStringValue(oDT.Rows(ii), "SDS_PRICE_JED_TOTAL")
                data = vrijednost.ToString(nfi)
                sLine = sLine & data & sDelimeter

                vrijednost = GetStringValue(oDT.Rows(ii), "TAX_VALUE")
                data = vrijednost.ToString(nfi)
                sLine = sLine & data & sDelimeter

                vrijednost = GetStringValue(oDT.Rows(ii), "TAX_PNP_VALUE")
                data = vrijednost.ToString(nfi)
                sLine = sLine & data & sDelimeter

                pom = GetValue(oDT.Rows(ii), "TAX_IS_PP_MARZA")
                If pom = True Then
                    data = "1"
                Else
                    data = "0"
                End If
                sLine = sLine & data & sDelimeter


                vrijednost = GetStringValue(oDT.Rows(ii), "SDS_DISCOUNT")
                data = vrijednost.ToString(nfi)
                sLine = sLine & data & sDelimeter

                vrijednost = GetStringValue(oDT.Rows(ii), "SDS_PRICE_JED_PRODAJNI_MPC")
                data = vrijednost.ToString(nfi)
                sLine = sLine & data & sDelimeter

                vrijednost = GetStringValue(oDT.Rows(ii), "SDS_PRICE_JED_PRODAJNI")
                data = vrijednost.ToString(nfi)
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "SDS_STAVKA_OPIS")
                ' Newlines are replaced with the *!* marker so a multi-line description stays on
                ' one output line.
                data = data.Replace(vbNewLine, "*!*")
                sLine = sLine & data & sDelimeter

                vrijednost = GetStringValue(oDT.Rows(ii), "SDS_PRICE_STAVKA_TOTAL")
                data = vrijednost.ToString(nfi)
                sLine = sLine & data & sDelimeter


                ' The last column is written without a trailing delimiter, so the line has one
                ' field per header column.
                data = GetStringValue(oDT.Rows(ii), "ART_SIFRA_DOBAVLJACA")
                data = data.Replace(";", ",")
                sLine = sLine & data

                sLine.Trim()
                objWriter.WriteLine(sLine)
            Next

            ' Flush runs only after every row has been written. Finally closes the writer even
            ' when a row throws, leaving the lines written so far in the file.
            objWriter.Flush()
            Finally
            objWriter.Close()
            End Try


        Catch ex As Exception
            ' The cursor is reset before the message box, since a busy cursor may have been set by
            ' the caller.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one line per offer item to a 37-column file. It uses the same layout rules as
    ''' Export_Offer's sibling, adds offer description and contact columns, and always labels
    ''' amounts as EUR. Amounts are converted at the fixed rate when the data is in another
    ''' currency.
    ''' </summary>
    Public Sub Export_Offer_ToTelravoDocument(ByVal sPath As String, ByVal oDT As DataTable)
        Dim objWriter As System.IO.StreamWriter 'upisivac

        Dim sHEADER As String

        Dim sLine As String
        Dim data As String
        Dim sDelimeter As String = ";"

        Try
            Try
                objWriter = New System.IO.StreamWriter(sPath, False, System.Text.Encoding.GetEncoding(1250))
            Catch ex As Exception
                DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                Exit Sub
            End Try

            Try
            ' Same number format as the other export, but with NumberDecimalDigits set to 3.
            Dim myCultureInfo As New System.Globalization.CultureInfo("hr-HR", False)
            Dim nfi As System.Globalization.NumberFormatInfo = myCultureInfo.NumberFormat
            nfi.NumberDecimalSeparator = ","
            nfi.NumberGroupSeparator = ""
            nfi.NumberDecimalDigits = 3

            Dim convertToEUR As Boolean
            sHEADER = "BASE_VALUTA_ISO;DOC_LABEL;DOC_DATE;COMPANY_NAME;COMPANY_OIB;COMPANY_CITY;COMPANY_STREET;COMPANY_POSTALCODE;COMPANY_COUNTRY;ART_SIFRA;ART_BAR_KOD;ART_NAZIV;ART_MJERA;ART_IS_USLUGA;ART_IS_ROBA;ART_IS_MATERIJAL;ART_IS_KOMISIJA;ART_POVRATNA_NAKNADA;ART_PP_PERCENTAGE;ART_GROUP;STAVKA_COUNT;PRICE_NABAVA;TAX_VALUE;TAX_PNP_VALUE;TAX_IS_PP_MARZA;STAVKA_DISCOUNT;STAVKA_PRODAJNI_MPC;STAVKA_PPRODAJNI_VPC;STAVKA_OPIS;OFF_DESCRIPTION;CONTACT_FIRST_NAME;CONTACT_LAST_NAME;CONTAT_ADDRESS_STREET;CONTACT_ADDRESS_CITY;CONTACT_ADDRESS_POSTALCODE;CONTACT_ADDRESS_COUNTRY;CONTACT_OIB"
            objWriter.WriteLine(sHEADER)

            ' The currency decision is taken once, from the first row, and applies to every row.
            ' An empty table throws here after the header has been written; the file is closed
            ' with only that header, and the error is shown.
            If GetStringValue(oDT.Rows(0), "BASE_VALUTA_ISO") = "EUR" Then
                convertToEUR = False
            Else
                convertToEUR = True
            End If

            For ii As Integer = 0 To oDT.Rows.Count - 1
                sLine = ""

                ' The currency column is always EUR, because non-euro amounts are converted below.
                data = "EUR"
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "OFF_LABEL")
                sLine = sLine & data & sDelimeter

                Dim sDate As Date = GetValue(oDT.Rows(ii), "OFF_DATE_DOCUMENT")
                data = sDate.ToString("yyyyMMdd")
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "CompanyName").Replace(sDelimeter, ",")
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "OIB")
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "ADDRESS_CITY").Replace(sDelimeter, ",")
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "ADDRES_STREET").Replace(sDelimeter, ",")
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "ADDRES_POSTALCODE").Replace(sDelimeter, ",")
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "ADDRES_COUNTRY").Replace(sDelimeter, ",")
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "ART_SIFRA")
                sLine = sLine & data.Replace(sDelimeter, ",") & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "ART_BAR_KOD")
                sLine = sLine & data.Replace(sDelimeter, ",") & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "ART_NAZIV")
                sLine = sLine & data.Replace(sDelimeter, ",") & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "ART_MJERA")
                sLine = sLine & data & sDelimeter

                Dim pom As Boolean = GetValue(oDT.Rows(ii), "ART_IS_USLUGA")
                If pom = True Then
                    data = "1"
                Else
                    data = "0"
                End If
                sLine = sLine & data & sDelimeter

                pom = GetValue(oDT.Rows(ii), "ART_IS_ROBA")
                If pom = True Then
                    data = "1"
                Else
                    data = "0"
                End If
                sLine = sLine & data & sDelimeter

                pom = GetValue(oDT.Rows(ii), "ART_IS_MATERIJAL")
                If pom = True Then
                    data = "1"
                Else
                    data = "0"
                End If
                sLine = sLine & data & sDelimeter

                pom = GetValue(oDT.Rows(ii), "ART_IS_KOMISIJA")
                If pom = True Then
                    data = "1"
                Else
                    data = "0"
                End If
                sLine = sLine & data & sDelimeter

                Dim vrijednost As Double = GetValue(oDT.Rows(ii), "ART_POVRATNA_NAKNADA")
                If convertToEUR Then
                    ' Non-euro amounts are divided by the fixed conversion rate and rounded to
                    ' cents. For example, 100 at a rate of 7,5 becomes 13,33. Only the return fee
                    ' and the three prices are converted; percentages, counts and discounts pass
                    ' through unchanged.
                    vrijednost = Math.Round(vrijednost / G_Postavke_DB.CONVERSION_FIX_VALUE, 2)
                End If
                data = vrijednost.ToString(nfi)
                sLine = sLine & data & sDelimeter

                vrijednost = GetValue(oDT.Rows(ii), "ART_PP_PERCENTAGE")
                data = vrijednost.ToString(nfi)
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "AG_NAME")
                sLine = sLine & data.Replace(sDelimeter, ",") & sDelimeter

                vrijednost = GetStringValue(oDT.Rows(ii), "OA_COUNT")
                data = vrijednost.ToString(nfi)
                sLine = sLine & data & sDelimeter

                ' ART_PRICE_NABAVA fills the PRICE_NABAVA column. OA_MPC and OA_PRICE below fill
                ' STAVKA_PRODAJNI_MPC and STAVKA_PPRODAJNI_VPC, in that order.
                vrijednost = GetStringValue(oDT.Rows(ii), "ART_PRICE_NABAVA")
                If convertToEUR Then
                    ' Math.Round without a mode rounds exact halves to the even digit, so 0,125
                    ' becomes 0,12.
                    vrijednost = Math.Round(vrijednost / G_Postavke_DB.CONVERSION_FIX_VALUE, 2)
                End If
                data = vrijednost.ToString(nfi)
                sLine = sLine & data & sDelimeter

                vrijednost = GetStringValue(oDT.Rows(ii), "TAX_VALUE")
                data = vrijednost.ToString(nfi)
                sLine = sLine & data & sDelimeter

                vrijednost = GetStringValue(oDT.Rows(ii), "TAX_PNP_VALUE")
                data = vrijednost.ToString(nfi)
                sLine = sLine & data & sDelimeter

                pom = GetValue(oDT.Rows(ii), "TAX_IS_PP_MARZA")
                If pom = True Then
                    data = "1"
                Else
                    data = "0"
                End If
                sLine = sLine & data & sDelimeter


                vrijednost = GetStringValue(oDT.Rows(ii), "OA_DISCOUNT")
                data = vrijednost.ToString(nfi)
                sLine = sLine & data & sDelimeter

                vrijednost = GetStringValue(oDT.Rows(ii), "OA_MPC")
                If convertToEUR Then
                    vrijednost = Math.Round(vrijednost / G_Postavke_DB.CONVERSION_FIX_VALUE, 2)
                End If
                data = vrijednost.ToString(nfi)
                sLine = sLine & data & sDelimeter

                vrijednost = GetStringValue(oDT.Rows(ii), "OA_PRICE")
                If convertToEUR Then
                    vrijednost = Math.Round(vrijednost / G_Postavke_DB.CONVERSION_FIX_VALUE, 2)
                End If
                data = vrijednost.ToString(nfi)
                sLine = sLine & data & sDelimeter


                ' Delimiters become commas and newlines become *!* so the item description cannot
                ' split the row. OFF_DESCRIPTION below gets the same treatment.
                data = GetStringValue(oDT.Rows(ii), "OA_ART_OPIS")
                data = data.Replace(";", ",")
                data = data.Replace(vbNewLine, "*!*")
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "OFF_DESCRIPTION")
                data = data.Replace(";", ",")
                data = data.Replace(vbNewLine, "*!*")
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "CONTACT_FIRST_NAME").Replace(sDelimeter, ",")
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "CONTACT_LAST_NAME").Replace(sDelimeter, ",")
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "CONTAT_ADDRESS_STREET").Replace(sDelimeter, ",")
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "CONTACT_ADDRESS_CITY").Replace(sDelimeter, ",")
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "CONTACT_ADDRESS_POSTALCODE").Replace(sDelimeter, ",")
                sLine = sLine & data & sDelimeter

                data = GetStringValue(oDT.Rows(ii), "CONTACT_ADDRESS_COUNTRY").Replace(sDelimeter, ",")
                sLine = sLine & data & sDelimeter

                ' CONTACT_OIB is the last column and has no trailing delimiter, matching the 37
                ' header columns.
                data = GetStringValue(oDT.Rows(ii), "CONTACT_OIB")
                sLine = sLine & data

                sLine.Trim()

                objWriter.WriteLine(sLine)
            Next

            objWriter.Flush()
            Finally
            ' The writer is closed even if a row fails. The outer Catch then reports the error
            ' after the file is released.
            objWriter.Close()
            End Try


        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
End Module
