' Exports a DataTable of document rows to a semicolon-separated text file that carries a fixed
' header row and one record per DataTable row. Each routine opens a Windows-1250 StreamWriter that
' replaces any existing file, writes the header, then builds each record field by field in the
' same order as the header before writing it. Text fields are kept inside their column by turning
' semicolons into commas and, for the free-text fields, line breaks into "*!*". In the two
' document exports, money columns are divided by a shared conversion value when the first row's
' currency is not "EUR". Numbers are written with a comma as the decimal separator, and dates as
' yyyyMMdd.
Imports DRATATO
Imports Infragistics.UltraChart.Shared.Styles
Imports System.Net.Http
Imports WooCommerceNET.WooCommerce.v2
Imports Infragistics.Win.UltraWinEditors
Imports System.Web
Imports System.Text

Partial Public Module mod_Functions


    ''' <summary>
    ''' Writes one record per sales line in oDT to sPath, 37 columns in all. Nothing is returned to
    ''' the caller: a failure to open the file is reported through SHOW_EXCEPTION_MESSAGE, and any
    ''' later failure is shown in a message box. Every row must supply all the columns read below,
    ''' because the values are picked by name and written by position.
    ''' </summary>
    Public Sub Export_SELLER_Order_ToProduxDocument(sPath As String, oDT As DataTable)
        'ISPISUJEMO U CSV
        'dodajemo iza pdv na maloprodaji stupac sa porezom na potrošnju
        Dim sz As String = ";"

        Dim sWriteLine As String, myValue As String
        Dim dTempValue As Double
        Dim oDatum As DateTime

        Dim bValue As Boolean
        Dim bIs_PP_Marza As Boolean
        Try
            Dim ix As Integer
            ' srw stays Nothing until the constructor succeeds. The early Return below therefore
            ' leaves before the Finally that closes it.
            Dim srw As System.IO.StreamWriter = Nothing 'CSV format


            Try
                ' Passing False for append means an existing file at sPath is overwritten, never
                ' extended.
                srw = New System.IO.StreamWriter(sPath, False, System.Text.Encoding.GetEncoding(1250)) 'Windows-1250
            Catch ex As Exception
                DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                Return
            End Try

            ' This inner Try exists only for its Finally, which closes the writer on success and
            ' on failure alike. Exceptions themselves go on to the outer Catch.
            Try
            ' Double.ToString(nfi) uses the general format, so what the output takes from nfi is
            ' the comma decimal separator. For example, 12.5 is written as "12,5" and 3 is written
            ' as "3".
            Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("hr-HR", False).NumberFormat
            nfi.NumberDecimalSeparator = ","
            nfi.NumberGroupSeparator = ""
            nfi.NumberDecimalDigits = 3


            ' The header and the per-row code below must list the same 37 columns in the same
            ' order. A column added in one place but not the other shifts every later field out of
            ' its heading.
            sWriteLine = "BASE_VALUTA_ISO" & sz & "DOC_LABEL" & sz & "DOC_DATE" & sz & "COMPANY_NAME" & sz & "COMPANY_OIB" & sz & "COMPANY_CITY" & sz & "COMPANY_STREET" & sz & "COMPANY_POSTALCODE" & sz & "COMPANY_COUNTRY" & sz & "ART_SIFRA" & sz & _
                         "ART_BAR_KOD" & sz & "ART_NAZIV" & sz & "ART_MJERA" & sz & "ART_IS_USLUGA" & sz & "ART_IS_ROBA" & sz & "ART_IS_MATERIJAL" & sz & "ART_IS_KOMISIJA" & sz & "ART_POVRATNA_NAKNADA" & sz & "ART_PP_PERCENTAGE" & sz & "ART_GROUP" & sz & "STAVKA_COUNT" & sz & _
                         "PRICE_NABAVA" & sz & "TAX_VALUE" & sz & "TAX_PNP_VALUE" & sz & "TAX_IS_PP_MARZA" & sz & "STAVKA_DISCOUNT" & sz & "STAVKA_PRODAJNI_MPC" & sz & "STAVKA_PPRODAJNI_VPC" & sz & "STAVKA_OPIS" & sz & "OFF_DESCRIPTION" & sz & "CONTACT_FIRST_NAME" & sz & "CONTACT_LAST_NAME" & sz & _
                         "CONTAT_ADDRESS_STREET" & sz & "CONTACT_ADDRESS_CITY" & sz & "CONTACT_ADDRESS_POSTALCODE" & sz & "CONTACT_ADDRESS_COUNTRY" & sz & "CONTACT_OIB"

            srw.WriteLine(sWriteLine)

            Dim bNo_Need_Convert As Boolean
            ' The flag is set from row 0 only and then applies to every row. When the value there
            ' is anything other than "EUR", the money columns are divided. An empty table fails at
            ' this lookup after the header is written. The Finally then closes a file holding only
            ' the header, and the outer Catch shows the error.
            If DRATATO.mod_Global.GetStringValue(oDT.Rows(0), "BASE_VALUTA_ISO") = "EUR" Then
                bNo_Need_Convert = False
            Else
                bNo_Need_Convert = True

            End If

            ' Each pass rebuilds sWriteLine from empty, so no text carries over from one record to
            ' the next.
            For ix = 0 To oDT.Rows.Count - 1 Step 1

                sWriteLine = ""
                'dodao naziv iso svaute u koloni „BASE_VALUTA_ISO“
                myValue = "EUR"
                ' The first column is always the literal "EUR", whatever BASE_VALUTA_ISO holds in
                ' the data. Only the amounts themselves are converted.
                sWriteLine = sWriteLine & myValue & sz
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SO_LABEL")
                sWriteLine = sWriteLine & myValue & sz

                ' GetValue's result is converted implicitly to DateTime. It is then written as a
                ' four-digit year, two-digit month and two-digit day with no separators.
                oDatum = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "SO_DATE_DOCUMENT")
                myValue = oDatum.ToString("yyyyMMdd")
                sWriteLine = sWriteLine & myValue & sz


                ' Names and addresses may contain the separator, so it is swapped for a comma to
                ' keep the field count fixed.
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "CompanyName").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "OIB")
                sWriteLine = sWriteLine & myValue & sz

                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "ADDRESS_CITY").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "ADDRES_STREET").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "ADDRES_POSTALCODE").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "ADDRES_COUNTRY").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                '- ART_SIFRA
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "ART_SIFRA")
                sWriteLine = sWriteLine & myValue.Replace(sz, ",") & sz

                '- barkod
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "ART_BAR_KOD")
                sWriteLine = sWriteLine & myValue.Replace(sz, ",") & sz

                '- naziv
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "ART_NAZIV")
                sWriteLine = sWriteLine & myValue.Replace(sz, ",") & sz

                '- ART_MJERA,
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "ART_MJERA")
                sWriteLine = sWriteLine & myValue & sz

                '- ART_IS_USLUGA,
                bValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "ART_IS_USLUGA")
                ' Flags are written as "1" or "0" rather than True/False, so the output does not
                ' depend on how Boolean text is localized.
                If bValue = True Then
                    myValue = "1"
                Else
                    myValue = "0"
                End If
                sWriteLine = sWriteLine & myValue & sz

                '- ART_IS_ROBA,
                bValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "ART_IS_ROBA")
                If bValue = True Then
                    myValue = "1"
                Else
                    myValue = "0"
                End If
                sWriteLine = sWriteLine & myValue & sz


                '- ART_IS_MATERIJAL,
                bValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "ART_IS_MATERIJAL")
                If bValue = True Then
                    myValue = "1"
                Else
                    myValue = "0"
                End If
                sWriteLine = sWriteLine & myValue & sz

                '- ART_IS_KOMISIJA,
                bValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "ART_IS_KOMISIJA")
                If bValue = True Then
                    myValue = "1"
                Else
                    myValue = "0"
                End If
                sWriteLine = sWriteLine & myValue & sz

                '- VPC_Povratna_naknada,
                dTempValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "ART_POVRATNA_NAKNADA")
                If bNo_Need_Convert = True Then
                    ' Money values are divided by CONVERSION_FIX_VALUE and rounded to two decimals
                    ' only when the source currency is not EUR. With a divisor of 3, for example,
                    ' 10 becomes 3.333..., which rounds to 3.33 and is written as "3,33". The same
                    ' rule is repeated for the purchase price, MPC and price columns.
                    dTempValue = Math.Round(dTempValue / DRATATO.mod_Global.G_Postavke_DB.CONVERSION_FIX_VALUE, 2)
                End If
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz


                '- ART_PP_PERCENTAGE,
                dTempValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "ART_PP_PERCENTAGE")
                ' The percentage is never converted, because it is a rate rather than an amount.
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz

                '- ART_GROUP,
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "AG_NAME")
                sWriteLine = sWriteLine & myValue.Replace(sz, ",") & sz

                '- STAVKA_COUNT,
                dTempValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SOA_COUNT")
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz

                '- PriceNABAVA
                dTempValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "ART_PRICE_NABAVA")
                If bNo_Need_Convert = True Then
                    dTempValue = Math.Round(dTempValue / DRATATO.mod_Global.G_Postavke_DB.CONVERSION_FIX_VALUE, 2)
                End If
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz

                '- TAX_VALUE,
                dTempValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "TAX_VALUE")
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz

                '- TAX_PNP_VALUE,
                dTempValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "TAX_PNP_VALUE")
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz

                '- TAX_IS_PP_MARZA,
                bIs_PP_Marza = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "TAX_IS_PP_MARZA")
                If bIs_PP_Marza = True Then
                    myValue = "1"
                Else
                    myValue = "0"
                End If
                sWriteLine = sWriteLine & myValue & sz

                '- STAVKA_DISCOUNT,
                dTempValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SOA_DISCOUNT")
                myValue = dTempValue.ToString(nfi)

                sWriteLine = sWriteLine & myValue & sz

                ' SOA_MPC fills the STAVKA_PRODAJNI_MPC column. It is a money value, so it follows
                ' the same conversion rule as the other amounts.
                dTempValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SOA_MPC")
                If bNo_Need_Convert = True Then
                    dTempValue = Math.Round(dTempValue / DRATATO.mod_Global.G_Postavke_DB.CONVERSION_FIX_VALUE, 2)
                End If
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz

                ' SOA_PRICE fills the STAVKA_PPRODAJNI_VPC column, matched by position in the
                ' header and not by name.
                dTempValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SOA_PRICE")
                If bNo_Need_Convert = True Then
                    dTempValue = Math.Round(dTempValue / DRATATO.mod_Global.G_Postavke_DB.CONVERSION_FIX_VALUE, 2)
                End If
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz

                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SOA_ART_OPIS")
                myValue = myValue.Replace(";", ",")
                ' The semicolon is replaced before the line breaks, so a description that spans
                ' several lines still ends up as a single field on a single record line.
                myValue = myValue.Replace(vbNewLine, "*!*")
                sWriteLine = sWriteLine & myValue & sz

                '- Opis ponude
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SO_DESCRIPTION")
                myValue = myValue.Replace(";", ",")
                myValue = myValue.Replace(vbNewLine, "*!*")
                sWriteLine = sWriteLine & myValue & sz

                '- Ime kupca
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "CONTACT_FIRST_NAME").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                '- Prezime kupca
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "CONTACT_LAST_NAME").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                '- Ulica kupca
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "CONTAT_ADDRESS_STREET").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                '- Grad kupca
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "CONTACT_ADDRESS_CITY").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                '- Poštanski broj kupca
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "CONTACT_ADDRESS_POSTALCODE").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                '- Država kupca
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "CONTACT_ADDRESS_COUNTRY").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "CONTACT_OIB")
                ' CONTACT_OIB is the last column, so no separator follows it. The record therefore
                ' has 36 separators for 37 fields.
                sWriteLine = sWriteLine & myValue

                sWriteLine.Trim()
                ' WriteLine adds the platform line terminator. This is why embedded line breaks
                ' had to be replaced earlier: each record must occupy exactly one line.
                srw.WriteLine(sWriteLine)
            Next

            ' Close in the Finally would also flush the buffer, so rows written before a failure
            ' still reach the file.
            srw.Flush()
            Finally
            srw.Close()
            End Try

        Catch ex As Exception
            ' Resets the cursor to the default before showing the message, so it is not left in
            ' whatever state it had during the export.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one record per service line in oDT, 56 columns in all. It follows the same layout as
    ''' the sales export for the first 37 columns, with the line values read from the SNA_ columns,
    ''' and then adds 19 columns from the SN_ fields. Errors are reported the same way as in the
    ''' sales export, and nothing is returned.
    ''' </summary>
    Public Sub Export_SN_ToProduxDocument(sPath As String, oDT As DataTable)
        'ISPISUJEMO U CSV
        Dim sz As String = ";"

        Dim sWriteLine As String, myValue As String
        Dim dTempValue As Double
        Dim oDatum As DateTime

        Dim bValue As Boolean
        Dim bIs_PP_Marza As Boolean
        Dim iTempValue As Integer

        Try
            Dim ix As Integer
            Dim srw As System.IO.StreamWriter = Nothing 'CSV format


            Try
                srw = New System.IO.StreamWriter(sPath, False, System.Text.Encoding.GetEncoding(1250)) 'Windows-1250
            Catch ex As Exception
                DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                Return
            End Try

            Try
            Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("hr-HR", False).NumberFormat
            nfi.NumberDecimalSeparator = ","
            nfi.NumberGroupSeparator = ""
            nfi.NumberDecimalDigits = 3

            ' The 37 shared columns come first and in the same order as the sales export. After
            ' them come the 19 SN_ columns and MAIN_OIB, which ends the header.
            sWriteLine = "BASE_VALUTA_ISO" & sz & "DOC_LABEL" & sz & "DOC_DATE" & sz & "COMPANY_NAME" & sz & "COMPANY_OIB" & sz & "COMPANY_CITY" & sz & "COMPANY_STREET" & sz & "COMPANY_POSTALCODE" & sz & "COMPANY_COUNTRY" & sz & "ART_SIFRA" & sz & _
                         "ART_BAR_KOD" & sz & "ART_NAZIV" & sz & "ART_MJERA" & sz & "ART_IS_USLUGA" & sz & "ART_IS_ROBA" & sz & "ART_IS_MATERIJAL" & sz & "ART_IS_KOMISIJA" & sz & "ART_POVRATNA_NAKNADA" & sz & "ART_PP_PERCENTAGE" & sz & "ART_GROUP" & sz & "STAVKA_COUNT" & sz & _
                         "PRICE_NABAVA" & sz & "TAX_VALUE" & sz & "TAX_PNP_VALUE" & sz & "TAX_IS_PP_MARZA" & sz & "STAVKA_DISCOUNT" & sz & "STAVKA_PRODAJNI_MPC" & sz & "STAVKA_PPRODAJNI_VPC" & sz & "STAVKA_OPIS" & sz & "OFF_DESCRIPTION" & sz & "CONTACT_FIRST_NAME" & sz & "CONTACT_LAST_NAME" & sz & _
                         "CONTAT_ADDRESS_STREET" & sz & "CONTACT_ADDRESS_CITY" & sz & "CONTACT_ADDRESS_POSTALCODE" & sz & "CONTACT_ADDRESS_COUNTRY" & sz & "CONTACT_OIB" & sz & _
                         "SN_USER_ID_ZAPRIMIO" & sz & "SN_PROIZVOD_OPREMA" & sz & "SN_PROIZVOD_MODEL" & sz & "SN_PROIZVOD_SERIJSKI_BROJ" & sz & "SN_PRILOZI" & sz & "SN_NAPOMENA" & sz & "SN_NAPOMENA_INTERNAL" & sz & "SN_SNV_ID" & sz & _
                         "SN_SNS_ID" & sz & "SN_VOZILO_ID" & sz & "SN_KM" & sz & "SN_LOKACIJA" & sz & "SN_STROJ_ID" & sz & "SN_ART_COUNT" & sz & "SN_ART_NORMATIV_ID" & sz & "SN_PARTNER_NARUDZBA_BR" & sz & "SN_PRIJEMNI_BROJ" & sz & "SN_TIP_ID" & sz & "MAIN_OIB"

            srw.WriteLine(sWriteLine)

            Dim bNo_Need_Convert As Boolean
            ' As in the sales export, only row 0 decides whether the amounts are converted. An
            ' empty table fails here, after the header has already been written.
            If DRATATO.mod_Global.GetStringValue(oDT.Rows(0), "BASE_VALUTA_ISO") = "EUR" Then
                bNo_Need_Convert = False
            Else
                bNo_Need_Convert = True

            End If

            For ix = 0 To oDT.Rows.Count - 1 Step 1

                sWriteLine = ""
                'dodao naziv iso svaute u koloni „BASE_VALUTA_ISO“
                myValue = "EUR"
                sWriteLine = sWriteLine & myValue & sz
                ' DOC_LABEL is taken from SN_LABEL here.
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SN_LABEL")
                sWriteLine = sWriteLine & myValue & sz

                ' The document date column comes from SN_DATUM_PRIJEMA. It is formatted as
                ' yyyyMMdd, like the other dates.
                oDatum = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "SN_DATUM_PRIJEMA")
                myValue = oDatum.ToString("yyyyMMdd")
                sWriteLine = sWriteLine & myValue & sz


                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "CompanyName").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "OIB")
                sWriteLine = sWriteLine & myValue & sz

                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "ADDRESS_CITY").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "ADDRES_STREET").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "ADDRES_POSTALCODE").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "ADDRES_COUNTRY").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                '- ART_SIFRA
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "ART_SIFRA")
                sWriteLine = sWriteLine & myValue.Replace(sz, ",") & sz

                '- barkod
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "ART_BAR_KOD")
                sWriteLine = sWriteLine & myValue.Replace(sz, ",") & sz

                '- naziv
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "ART_NAZIV")
                sWriteLine = sWriteLine & myValue.Replace(sz, ",") & sz

                '- ART_MJERA,
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "ART_MJERA")
                sWriteLine = sWriteLine & myValue & sz

                '- ART_IS_USLUGA,
                bValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "ART_IS_USLUGA")
                If bValue = True Then
                    myValue = "1"
                Else
                    myValue = "0"
                End If
                sWriteLine = sWriteLine & myValue & sz

                '- ART_IS_ROBA,
                bValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "ART_IS_ROBA")
                If bValue = True Then
                    myValue = "1"
                Else
                    myValue = "0"
                End If
                sWriteLine = sWriteLine & myValue & sz


                '- ART_IS_MATERIJAL,
                bValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "ART_IS_MATERIJAL")
                If bValue = True Then
                    myValue = "1"
                Else
                    myValue = "0"
                End If
                sWriteLine = sWriteLine & myValue & sz

                '- ART_IS_KOMISIJA,
                bValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "ART_IS_KOMISIJA")
                If bValue = True Then
                    myValue = "1"
                Else
                    myValue = "0"
                End If
                sWriteLine = sWriteLine & myValue & sz

                '- VPC_Povratna_naknada,
                dTempValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "ART_POVRATNA_NAKNADA")
                If bNo_Need_Convert = True Then
                    dTempValue = Math.Round(dTempValue / DRATATO.mod_Global.G_Postavke_DB.CONVERSION_FIX_VALUE, 2)
                End If
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz


                '- ART_PP_PERCENTAGE,
                dTempValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "ART_PP_PERCENTAGE")
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz

                '- ART_GROUP,
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "AG_NAME")
                sWriteLine = sWriteLine & myValue.Replace(sz, ",") & sz

                '- STAVKA_COUNT,
                dTempValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SNA_COUNT")
                ' The quantity comes from SNA_COUNT and is written as a plain number, without any
                ' currency conversion.
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz

                '- PriceNABAVA
                dTempValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "ART_PRICE_NABAVA")
                If bNo_Need_Convert = True Then
                    dTempValue = Math.Round(dTempValue / DRATATO.mod_Global.G_Postavke_DB.CONVERSION_FIX_VALUE, 2)
                End If
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz

                '- TAX_VALUE,
                dTempValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "TAX_VALUE")
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz

                '- TAX_PNP_VALUE,
                dTempValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "TAX_PNP_VALUE")
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz

                '- TAX_IS_PP_MARZA,
                bIs_PP_Marza = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "TAX_IS_PP_MARZA")
                If bIs_PP_Marza = True Then
                    myValue = "1"
                Else
                    myValue = "0"
                End If
                sWriteLine = sWriteLine & myValue & sz

                '- STAVKA_DISCOUNT,
                dTempValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SNA_DISCOUNT")
                myValue = dTempValue.ToString(nfi)

                sWriteLine = sWriteLine & myValue & sz

                dTempValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SNA_MPC")
                If bNo_Need_Convert = True Then
                    dTempValue = Math.Round(dTempValue / DRATATO.mod_Global.G_Postavke_DB.CONVERSION_FIX_VALUE, 2)
                End If
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz

                dTempValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SNA_PRICE")
                If bNo_Need_Convert = True Then
                    dTempValue = Math.Round(dTempValue / DRATATO.mod_Global.G_Postavke_DB.CONVERSION_FIX_VALUE, 2)
                End If
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz

                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SNA_ART_OPIS")
                myValue = myValue.Replace(";", ",")
                myValue = myValue.Replace(vbNewLine, "*!*")
                sWriteLine = sWriteLine & myValue & sz

                '- Opis ponude
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "OFF_DESCRIPTION")
                ' OFF_DESCRIPTION here is read from a column of the same name, unlike the sales
                ' export, which reads SO_DESCRIPTION for it.
                myValue = myValue.Replace(";", ",")
                myValue = myValue.Replace(vbNewLine, "*!*")
                sWriteLine = sWriteLine & myValue & sz

                '- Ime kupca
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "CONTACT_FIRST_NAME").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                '- Prezime kupca
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "CONTACT_LAST_NAME").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                '- Ulica kupca
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "CONTAT_ADDRESS_STREET").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                '- Grad kupca
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "CONTACT_ADDRESS_CITY").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                '- Poštanski broj kupca
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "CONTACT_ADDRESS_POSTALCODE").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                '- Država kupca
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "CONTACT_ADDRESS_COUNTRY").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "CONTACT_OIB")
                ' Unlike the sales export, CONTACT_OIB is followed by a separator here, because
                ' the SN_ columns continue the record.
                sWriteLine = sWriteLine & myValue & sz

                'SN_USER_ID_ZAPRIMIO
                iTempValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "SN_USER_ID_ZAPRIMIO")
                ' An ID of zero is written as an empty field and not as "0". For example, 0 gives
                ' "" and 17 gives "17". The same rule is used for each integer ID column below.
                If iTempValue = 0 Then
                    sWriteLine = sWriteLine & sz
                Else
                    sWriteLine = sWriteLine & iTempValue.ToString() & sz
                End If

                'SN_PROIZVOD_OPREMA
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SN_PROIZVOD_OPREMA").Replace(sz, ",").Replace(vbNewLine, "*!*")
                ' The free-text SN_ fields get both the semicolon and the line-break replacement.
                ' The short code-like fields, such as the model and serial number, get only the
                ' semicolon replacement.
                sWriteLine = sWriteLine & myValue & sz

                'SN_PROIZVOD_MODEL
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SN_PROIZVOD_MODEL").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                'SN_PROIZVOD_SERIJSKI_BROJ
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SN_PROIZVOD_SERIJSKI_BROJ").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                'SN_PRILOZI
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SN_PRILOZI").Replace(sz, ",").Replace(vbNewLine, "*!*")
                sWriteLine = sWriteLine & myValue & sz

                'SN_NAPOMENA
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SN_NAPOMENA").Replace(sz, ",").Replace(vbNewLine, "*!*")
                sWriteLine = sWriteLine & myValue & sz

                'SN_NAPOMENA_INTERNAL
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SN_NAPOMENA_INTERNAL").Replace(sz, ",").Replace(vbNewLine, "*!*")
                sWriteLine = sWriteLine & myValue & sz

                'SN_SNV_ID
                iTempValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "SN_SNV_ID")
                If iTempValue = 0 Then
                    sWriteLine = sWriteLine & sz
                Else
                    sWriteLine = sWriteLine & iTempValue.ToString() & sz
                End If


                'SN_SNS_ID
                iTempValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "SN_SNS_ID")
                If iTempValue = 0 Then
                    sWriteLine = sWriteLine & sz
                Else
                    sWriteLine = sWriteLine & iTempValue.ToString() & sz
                End If

                'SN_VOZILO_ID
                iTempValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "SN_VOZILO_ID")
                If iTempValue = 0 Then
                    sWriteLine = sWriteLine & sz
                Else
                    sWriteLine = sWriteLine & iTempValue.ToString() & sz
                End If

                'SN_KM
                dTempValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SN_KM")
                ' The kilometre reading is converted from text to Double and written with a comma
                ' decimal, for example "1520,5". It is never treated as money, so it is not
                ' divided.
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz

                'SN_LOKACIJA
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SN_LOKACIJA").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                'SN_STROJ_ID
                iTempValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "SN_STROJ_ID")
                If iTempValue = 0 Then
                    sWriteLine = sWriteLine & sz
                Else
                    sWriteLine = sWriteLine & iTempValue.ToString() & sz
                End If

                'SN_ART_COUNT
                dTempValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SN_ART_COUNT")
                ' SN_ART_COUNT is treated the same way as SN_KM: it is parsed from text and
                ' written with the comma decimal, without conversion.
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz

                'SN_ART_NORMATIV_ID
                iTempValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "SN_ART_NORMATIV_ID")
                If iTempValue = 0 Then
                    sWriteLine = sWriteLine & sz
                Else
                    sWriteLine = sWriteLine & iTempValue.ToString() & sz
                End If

                'SN_PARTNER_NARUDZBA_BR
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SN_PARTNER_NARUDZBA_BR").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                'SN_PRIJEMNI_BROJ
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SN_PRIJEMNI_BROJ").Replace(sz, ",")
                sWriteLine = sWriteLine & myValue & sz

                'SN_TIP_ID
                iTempValue = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "SN_TIP_ID")
                If iTempValue = 0 Then
                    sWriteLine = sWriteLine & sz
                Else
                    sWriteLine = sWriteLine & iTempValue.ToString() & sz
                End If

                'MAIN_OIB
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "MAIN_OIB").Replace(sz, ",")
                ' MAIN_OIB is the last of the 56 columns, so no separator follows it.
                sWriteLine = sWriteLine & myValue

                sWriteLine.Trim()
                ' One record per row is written, as in the sales export, so the file has one line
                ' more than oDT has rows.
                srw.WriteLine(sWriteLine)
            Next

            srw.Flush()
            Finally
            ' The writer is closed even when a row fails, so the file is released and contains the
            ' header plus every record written before the failure.
            srw.Close()
            End Try

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one record per inventory row in oDT, 9 columns in all, and returns True only when
    ''' every row was written and the file was closed. It returns False when the file cannot be
    ''' opened or when any row fails. No currency conversion is done and no currency column is
    ''' written.
    ''' </summary>
    Public Function ExportToProduxIventuraDocument(sPath As String, oDT As DataTable) As Boolean
        ' bRez starts as False and is set to True at one point only, after the writer has closed
        ' normally. Every early exit and every caught exception therefore reports False.
        Dim bRez As Boolean = False

        'SI_BROJ
        'SI_LABEL
        'SI_GODINA
        'SI_DATE_DOCUMENT
        'SI_DESCRIPTION
        'SIS_ART_ID
        'SIS_COUNT_STVARNO
        'ART_SIFRA
        'ART_NAZIV

        'stavke – artikli iz produxa
        'SIS_ART_ID,
        'ART_SIFRA,
        'ART_NAZIV,


        Dim sz As String = ";"

        Dim sWriteLine As String, myValue As String
        Dim dTempValue As Double
        Dim oDatum As Date


        Try
            Dim ix As Integer
            Dim srw As System.IO.StreamWriter = Nothing 'CSV format


            Try
                srw = New System.IO.StreamWriter(sPath, False, System.Text.Encoding.GetEncoding(1250)) 'Windows-1250
            Catch ex As Exception
                DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                Return bRez
            End Try

            Try
            Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("hr-HR", False).NumberFormat
            nfi.NumberDecimalSeparator = ","
            nfi.NumberGroupSeparator = ""
            nfi.NumberDecimalDigits = 3

            ' The header's nine columns must match the order in which the loop appends the values.
            sWriteLine = "SI_BROJ" & sz & "SI_LABEL" & sz & "SI_GODINA" & sz & "SI_DATE_DOCUMENT" & sz & "SI_DESCRIPTION" & sz & "SIS_ART_ID" & sz & "SIS_COUNT_STVARNO" & sz & "ART_SIFRA" & sz & "ART_NAZIV"

            srw.WriteLine(sWriteLine)

            ' This export never reads a single row ahead of the loop, so an empty table produces a
            ' file with the header only and still returns True.
            For ix = 0 To oDT.Rows.Count - 1 Step 1

                sWriteLine = ""
                myValue = ""
                'SI_BROJ
                dTempValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SI_BROJ")
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz

                'SI_LABEL
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SI_LABEL")
                sWriteLine = sWriteLine & myValue & sz

                'SI_GODINA
                dTempValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SI_GODINA")
                myValue = dTempValue.ToString(nfi)

                sWriteLine = sWriteLine & myValue & sz

                'SI_DATE_DOCUMENT
                oDatum = DRATATO.mod_Global.GetValue(oDT.Rows(ix), "SI_DATE_DOCUMENT")
                ' The document date is written as yyyyMMdd, like the document dates in the other
                ' exports.
                myValue = oDatum.ToString("yyyyMMdd")
                sWriteLine = sWriteLine & myValue & sz

                'SI_DESCRIPTION
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SI_DESCRIPTION")
                ' Semicolons become commas to keep the field count fixed, and line breaks become
                ' "*!*" so the record stays on one line.
                sWriteLine = sWriteLine & myValue.Replace(sz, ",").Replace(vbNewLine, "*!*") & sz

                'SIS_ART_ID
                dTempValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SIS_ART_ID")
                ' The article ID is passed through Double as well, so a whole ID such as 42 is
                ' written as "42".
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz

                'SIS_COUNT_STVARNO
                dTempValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "SIS_COUNT_STVARNO")
                ' The counted quantity may be fractional and is written with a comma decimal, for
                ' example "2,5".
                myValue = dTempValue.ToString(nfi)
                sWriteLine = sWriteLine & myValue & sz

                'ART_SIFRA
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "ART_SIFRA")
                sWriteLine = sWriteLine & myValue.Replace(sz, ",") & sz

                'ART_NAZIV
                myValue = DRATATO.mod_Global.GetStringValue(oDT.Rows(ix), "ART_NAZIV")
                ' ART_NAZIV is the last column, so no separator follows it.
                sWriteLine = sWriteLine & myValue.Replace(sz, ",")

                sWriteLine.Trim()
                srw.WriteLine(sWriteLine)
            Next

            srw.Flush()
            Finally
            srw.Close()
            End Try

            ' This line is reached only after the Finally has closed the writer without an
            ' exception escaping, so True means the whole file was written.
            bRez = True

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        ' Callers can use this result to decide whether the file at sPath is complete. On False,
        ' the file may be missing or may hold only part of the data.
        Return bRez
    End Function


End Module
