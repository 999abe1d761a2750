' Writes document item rows from a DataTable as fixed-width text lines into a Windows-1250 file.
' It also builds two empty DataTable schemas for callers to fill, and looks up a reservation
' status name by id. The export reads each field by column name through GetStringValue or
' GetValue, places it at a fixed character offset, and writes one line per row. The status lookup
' scans the module-wide G_REZERVATION_STATUSES table, and when that table is still Nothing it
' first opens a frm_BASE_DB_Get dialog with action 310.
Imports DRATATO.mod_Global
Imports DRATATO.objClass_Konto
Imports System.Net.NetworkInformation
Imports DRATATO.Mod_Main
Imports DRATATO.my_prj_Settings

Partial Module mod_Functions

    ''' <summary>
    ''' Each row of oDT becomes one line, and the file at sPath is overwritten. The table must hold
    ''' every column read below. An error inside the loop is shown in a message box, and lines
    ''' written before it stay in the file because the writer is still closed.
    ''' </summary>
    Public Sub ExportsKLADISNIdOKUMENTI_MICRONIC(ByVal sPath As String, ByVal oDT As DataTable)
        Try

            Dim oStrWritter As System.IO.StreamWriter

            Try
                'Micronic format "Windows-1250"
                oStrWritter = New System.IO.StreamWriter(sPath, False, System.Text.Encoding.GetEncoding(1250))
            Catch exp As Exception
                ' If the file cannot be opened, nothing is written and the sub returns before the
                ' loop and its Finally.
                SHOW_EXCEPTION_MESSAGE(exp.Message)
                Return
            End Try

            ' This format gives a decimal comma and no grouping, so 1234.5 is written as "1234,500".
            Dim oNFormat As Globalization.NumberFormatInfo = New Globalization.CultureInfo("hr-HR", False).NumberFormat
            oNFormat.NumberDecimalSeparator = ","
            oNFormat.NumberGroupSeparator = ""
            ' The NumberFormatInfo comes from a newly created CultureInfo, so it is writable and
            ' these changes affect only this export.
            oNFormat.NumberDecimalDigits = 3

            Dim sDOC_NO As String
            Dim sLine As String
            Dim dokDate As Date
            Dim nValue As Double
            'write data to stream


            Try
            For nI As Integer = 0 To oDT.Rows.Count - 1

                sLine = ""
                sDOC_NO = ""

                ' The line starts as 300 spaces. Insert shifts text right instead of overwriting.
                ' Fields are inserted at rising offsets, and each offset lies past the end of the
                ' previous field, so each field lands at its absolute column and the spaces are
                ' pushed to the end.
                sLine = sLine.PadRight(300)

                'BROJ DOKUMENTA
                sDOC_NO = GetStringValue(oDT.Rows(nI), "SDZ_LABEL")
                ' Text fields are cut to their width so they stay clear of the next offset. A
                ' 15-character number at 0 ends at column 14, leaving spaces in 15 and 16 before
                ' the date at 17.
                If sDOC_NO.Length > 15 Then
                    sDOC_NO = sDOC_NO.Substring(0, 15)
                End If
                sLine = sLine.Insert(0, sDOC_NO)

                'DATUM NASTANKA OPRACUNA
                dokDate = GetValue(oDT.Rows(nI), "SDZ_DATE_DOCUMENT")
                ' Dates always take eight digits, so this one fills columns 17 to 24 and two
                ' spaces precede the company name at 27.
                sDOC_NO = dokDate.ToString("yyyyMMdd")
                sLine = sLine.Insert(17, sDOC_NO)

                'NAZIV PODUZECE
                sDOC_NO = GetStringValue(oDT.Rows(nI), "CompanyName")
                If sDOC_NO.Length > 30 Then
                    sDOC_NO = sDOC_NO.Substring(0, 30)
                End If
                sLine = sLine.Insert(27, sDOC_NO)

                'BROJ DOKUMENTA DOBAVLJACA
                sDOC_NO = GetStringValue(oDT.Rows(nI), "SDZ_PARTNER_DOCUMENT_NAME")
                If sDOC_NO.Length > 18 Then
                    sDOC_NO = sDOC_NO.Substring(0, 18)
                End If
                sLine = sLine.Insert(59, sDOC_NO)

                'DATUM DOKUMENTA DOBAVLJACA
                dokDate = GetValue(oDT.Rows(nI), "SDZ_DATE_DOCUMENT_PARTNER")
                sDOC_NO = dokDate.ToString("yyyyMMdd")
                sLine = sLine.Insert(79, sDOC_NO)

                'OIB DOBAVLJACA*)
                sDOC_NO = GetStringValue(oDT.Rows(nI), "OIB")
                If sDOC_NO.Length > 18 Then
                    sDOC_NO = sDOC_NO.Substring(0, 18)
                End If
                sLine = sLine.Insert(89, sDOC_NO)

                'SIFRA
                sDOC_NO = GetStringValue(oDT.Rows(nI), "ART_SIFRA")
                If sDOC_NO.Length > 27 Then
                    sDOC_NO = sDOC_NO.Substring(0, 27)
                End If
                sLine = sLine.Insert(109, sDOC_NO)

                'NAZIV ARTIKLA
                sDOC_NO = GetStringValue(oDT.Rows(nI), "ART_NAZIV")
                If sDOC_NO.Length > 50 Then
                    sDOC_NO = sDOC_NO.Substring(0, 50)
                End If
                sLine = sLine.Insert(138, sDOC_NO)

                'JEDINICA MJ
                sDOC_NO = GetStringValue(oDT.Rows(nI), "SDS_MJERA")
                If sDOC_NO.Length > 11 Then
                    sDOC_NO = sDOC_NO.Substring(0, 11)
                End If
                sLine = sLine.Insert(190, sDOC_NO)

                'KOLICINA NA DOKUMENTU
                nValue = GetStringValue(oDT.Rows(nI), "SDS_COUNT")
                ' PadRight only lengthens, so 7 becomes "7,000" followed by six spaces,
                ' left-aligned in 11 characters. Text longer than 11 is kept whole and runs toward
                ' the next offset at 216.
                sDOC_NO = nValue.ToString("F", oNFormat).PadRight(11, Convert.ToChar(" "))
                sLine = sLine.Insert(203, sDOC_NO)


                'NABAVNA JEDINA *)
                nValue = GetStringValue(oDT.Rows(nI), "SDS_PRICE_JED")
                sDOC_NO = nValue.ToString("F", oNFormat).PadRight(11, Convert.ToChar(" "))
                sLine = sLine.Insert(216, sDOC_NO)

                'RABAT
                nValue = GetStringValue(oDT.Rows(nI), "SDS_DISCOUNT")
                ' Rabat and PDV amounts are 8 wide and the others 11. Each field still ends two
                ' columns before the next offset, e.g. 229+8=237 before 239.
                sDOC_NO = nValue.ToString("F", oNFormat).PadRight(8, Convert.ToChar(" "))
                sLine = sLine.Insert(229, sDOC_NO)

                'NABAVNA JEDINACNA RABAT*)
                nValue = GetStringValue(oDT.Rows(nI), "SDS_PRICE_JED_ZAVISNI")
                sDOC_NO = nValue.ToString("F", oNFormat).PadRight(11, Convert.ToChar(" "))
                sLine = sLine.Insert(239, sDOC_NO)

                'NABAVNA VRIJEDNOST
                nValue = GetStringValue(oDT.Rows(nI), "SDS_PRICE_STAVKA_TOTAL")
                sDOC_NO = nValue.ToString("F", oNFormat).PadRight(11, Convert.ToChar(" "))
                sLine = sLine.Insert(252, sDOC_NO)

                'PDV IZNOS
                nValue = GetStringValue(oDT.Rows(nI), "TAX_VALUE")
                sDOC_NO = nValue.ToString("F", oNFormat).PadRight(8, Convert.ToChar(" "))
                sLine = sLine.Insert(265, sDOC_NO)

                'MPC JEDINICA
                nValue = GetStringValue(oDT.Rows(nI), "SDS_PRICE_JED_PRODAJNI")
                sDOC_NO = nValue.ToString("F", oNFormat).PadRight(11, Convert.ToChar(" "))
                sLine = sLine.Insert(275, sDOC_NO)

                'MPC VRIJEDNOST 
                nValue = GetStringValue(oDT.Rows(nI), "SDS_PRICE_JED_PRODAJNI_MPC")
                sDOC_NO = nValue.ToString("F", oNFormat).PadRight(11, Convert.ToChar(" "))
                sLine = sLine.Insert(288, sDOC_NO)
                'kraj

                'space na kraju labele
                sLine = sLine.TrimEnd()

                ' TrimEnd drops the pushed padding and the padding of the last field, so lines
                ' differ in length.
                oStrWritter.WriteLine(sLine)
            Next


            ' The writer is flushed on this path and closed on every path.
            oStrWritter.Flush()
            Finally
                ' Close runs even when a row throws, which flushes and releases the file before
                ' the outer Catch shows the message.
                oStrWritter.Close()
            End Try

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Returns a new, empty table on each call, with no rows or key. It keeps both a Boolean
    ''' DELETED and a String DELETE column, and it adds purchase and wholesale prices with their
    ''' totals, NORM_ID, and manufacturer and supplier codes.
    ''' </summary>
    Public Function Create_NORMATIV_OPERACIJE_ARTICALS_DataSource() As DataTable

        Dim oTable_OPERACIJE As New DataTable

        oTable_OPERACIJE.Columns.Add("ID", GetType(System.Int32))
        oTable_OPERACIJE.Columns.Add("ORDER", GetType(System.Int32))
        oTable_OPERACIJE.Columns.Add("RED", GetType(System.String))
        oTable_OPERACIJE.Columns.Add("CODE", GetType(System.String))
        oTable_OPERACIJE.Columns.Add("ARTIKAL_ID", GetType(System.Int32))
        oTable_OPERACIJE.Columns.Add("NAZIV", GetType(System.String))
        oTable_OPERACIJE.Columns.Add("OPIS", GetType(System.String))
        oTable_OPERACIJE.Columns.Add("JED_MJERE", GetType(System.String))
        oTable_OPERACIJE.Columns.Add("QUANTITY", GetType(System.Double))
        oTable_OPERACIJE.Columns.Add("NC", GetType(System.Double))
        oTable_OPERACIJE.Columns.Add("VPC", GetType(System.Double))
        oTable_OPERACIJE.Columns.Add("PRICE", GetType(System.Double))
        oTable_OPERACIJE.Columns.Add("RABAT", GetType(System.Double))
        oTable_OPERACIJE.Columns.Add("PRICE_RABAT", GetType(System.Double))

        oTable_OPERACIJE.Columns.Add("PDV", GetType(System.Double))
        oTable_OPERACIJE.Columns.Add("PDV_ID", GetType(System.Int32))

        oTable_OPERACIJE.Columns.Add("TOTAL_NC", GetType(System.Double))
        oTable_OPERACIJE.Columns.Add("TOTAL_VPC", GetType(System.Double))
        oTable_OPERACIJE.Columns.Add("TOTAL_MPC", GetType(System.Double))

        oTable_OPERACIJE.Columns.Add("DESCRIPTION_ADDITIONAL", GetType(System.String)) 'additional text              
        oTable_OPERACIJE.Columns.Add("GROUP_ID", GetType(System.Int32))
        oTable_OPERACIJE.Columns.Add("GROUP", GetType(System.String))
        oTable_OPERACIJE.Columns.Add("DELETED", GetType(System.Boolean))               'row deleted
        oTable_OPERACIJE.Columns.Add("DELETE", GetType(System.String))               'row deleted
        oTable_OPERACIJE.Columns.Add("NORM_ID", GetType(System.Int32))
        oTable_OPERACIJE.Columns.Add("IS_USLUGA", GetType(System.Boolean)) 'item is usluga
        oTable_OPERACIJE.Columns.Add("ART_MANUFACTURER_CODE", GetType(System.String))
        oTable_OPERACIJE.Columns.Add("ART_SIFRA_DOBAVLJACA", GetType(System.String))


        Return oTable_OPERACIJE

    End Function

    ''' <summary>
    ''' Builds the column set for account item rows. New rows get DBNull in every cell until set,
    ''' since no column has a default.
    ''' </summary>
    Public Function CreateAccount_DataSource() As DataTable

        Dim oDT As New DataTable

        oDT.Columns.Add("ID", GetType(System.Int32))
        oDT.Columns.Add("ORDER", GetType(System.Int32))
        oDT.Columns.Add("RED", GetType(System.String))
        oDT.Columns.Add("CODE", GetType(System.String))
        oDT.Columns.Add("ART_BAR_KOD", GetType(System.String))
        oDT.Columns.Add("ARTIKAL_ID", GetType(System.Int32))
        oDT.Columns.Add("NAZIV", GetType(System.String))
        oDT.Columns.Add("OPIS", GetType(System.String))
        oDT.Columns.Add("JED_MJERE", GetType(System.String))
        oDT.Columns.Add("QUANTITY", GetType(System.Double))
        oDT.Columns.Add("QUANTITY_SKL", GetType(System.Double))
        oDT.Columns.Add("PRICE", GetType(System.Double))
        oDT.Columns.Add("MPC", GetType(System.Double))
        oDT.Columns.Add("RABAT", GetType(System.Double))
        oDT.Columns.Add("PRICE_RABAT", GetType(System.Double))
        oDT.Columns.Add("MPC_RABAT", GetType(System.Double))


        oDT.Columns.Add("PDV", GetType(System.Double))
        oDT.Columns.Add("PNP", GetType(System.Double)) 'porez na patrosnju

        oDT.Columns.Add("PDV_ID", GetType(System.Int32))

        oDT.Columns.Add("TOTAL", GetType(System.Double))
        oDT.Columns.Add("TOTAL_MPC", GetType(System.Double))

        oDT.Columns.Add("DESCRIPTION_ADDITIONAL", GetType(System.String)) 'additional text
        oDT.Columns.Add("GROUP_ID", GetType(System.Int32))
        oDT.Columns.Add("GROUP", GetType(System.String))
        oDT.Columns.Add("DELETED", GetType(System.Boolean))               'row deleted
        oDT.Columns.Add("DELETE", GetType(System.String))               'row deleted

        oDT.Columns.Add("IS_USLUGA", GetType(System.Boolean)) 'item is usluga

        oDT.Columns.Add("HAVE_PP", GetType(System.Boolean))
        oDT.Columns.Add("PAKIRANJE", GetType(System.Double))
        oDT.Columns.Add("PAK_NUM", GetType(System.Double))
        oDT.Columns.Add("ART_PN", GetType(System.Double))
        oDT.Columns.Add("HAVE_PP_MARZA", GetType(System.Boolean))

        oDT.Columns.Add("PP_MARZA_NABAVNA_CIJENA", GetType(System.Double)) 'PP MARZA

        ' IMAGE_DATA accepts an Image object and SOA_IMAGE a byte array. A value of another type
        ' is rejected when assigned to a row.
        oDT.Columns.Add("IMAGE_DATA", GetType(System.Drawing.Image))
        oDT.Columns.Add("SOA_IMAGE", GetType(Byte()))

        oDT.Columns.Add("PRICE_NABAVA", GetType(System.Double))

        oDT.Columns.Add("RUC_TOTAL", GetType(System.Double))

        oDT.Columns.Add("VPC_VALUTA", GetType(System.Double))
        oDT.Columns.Add("VPC_VALUTA_STAVKA_TOTAL", GetType(System.Double))

        oDT.Columns.Add("KPD", GetType(System.String))


        Return oDT

    End Function
    ''' <summary>
    ''' Returns "" for id 0 without touching the status table. It also returns "" when no row has
    ''' that RRS_ID or when any step throws.
    ''' </summary>
    Public Function GetRezervationStatusByID(ByVal iID As Integer) As String

        Dim sValue As String = ""

        If iID = 0 Then Return sValue

        Try

            ' The dialog runs only while the global table is Nothing, so once the table is set,
            ' later calls just scan it.
            If G_REZERVATION_STATUSES Is Nothing Then

                Dim [oF] As New frm_BASE_DB_Get
                [oF].SetAction(310, Nothing)
                [oF].ShowDialog()
                ' A failed load is only reported and the code continues. If the table is still
                ' Nothing, the loop throws and the Catch returns "".
                If [oF].isOK = False Then
                    MessageBox.Show([oF].m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                [oF].Dispose()
            End If

            ' The scan is linear and the first row whose RRS_ID equals iID wins, so a duplicate id
            ' yields the earlier row's name.
            For nIndex As Integer = 0 To G_REZERVATION_STATUSES.Rows.Count - 1
                If GetValue(G_REZERVATION_STATUSES.Rows(nIndex), "RRS_ID") = iID Then
                    sValue = GetValue(G_REZERVATION_STATUSES.Rows(nIndex), "RRS_NAME")
                    Exit For
                End If
            Next
        Catch ex As Exception
            sValue = ""
        End Try


        Return sValue
    End Function

End Module
