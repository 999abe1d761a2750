' Opens an edit dialog for a record chosen by integer ID and returns True only when that dialog
' reports a change. The form is picked from the record's CLASS_ID or TIP_ID, or from the local
' settings. Address helpers fill a DataRow's company, contact and address columns from a company
' or a contact, including a combined multi-line OPIS text. An exporter writes bill rows as
' fixed-column lines in code page 1250. Two importers build a FIN_Artical from a DataRow, resolve
' its tax, group and partner IDs, derive whichever of net and retail price is missing, insert it
' and return its ArticleID.
Imports DRATATO.mod_Global
Imports DRATATO

Partial Public Module mod_Functions


    ''' <summary>
    ''' Loads the record once, then opens at most one modal form. The result is False on ID 0, when
    ''' no branch matches, when an exception occurs before the form closes, or when the form's
    ''' ISChanged is False.
    ''' </summary>
    Public Function ShowEvidencijaDetail(ByVal iID As Integer, bCAN_ADMINISTRATE As Boolean) As Boolean
        ShowEvidencijaDetail = False
        Try
            ' ID 0 returns False before any record is constructed.
            If iID = 0 Then Exit Function
            Dim oEVIDENCIJA As New cls_EVIDENCIJA(iID)
            'zbog zastarjelih podataka - provjeri kod pokretanja programa
            If oEVIDENCIJA.TIP_ID = 77 Or oEVIDENCIJA.TIP_ID = 78 Or oEVIDENCIJA.TIP_ID = 79 Then
                ' Types 77, 78 and 79 are moved to class 2 on the loaded object only, so they
                ' always take the frm_EVIDENCIJA_CL2_OBJEKT branch below, whatever CLASS_ID they
                ' were stored with.
                oEVIDENCIJA.CLASS_ID = 2
            End If
            ' CLASS_ID is tested before TIP_ID. The TIP_ID branches for 5, 6 and 7 are reached
            ' only when CLASS_ID is not 1 to 6.
            If oEVIDENCIJA.CLASS_ID = 2 Then
                Dim form As New frm_EVIDENCIJA_CL2_OBJEKT
                ' Here the form is disposed in Finally, so it is released even if LoadData or
                ' ShowDialog throws. The exception then still reaches the outer Catch.
                Try
                    form.LoadData(oEVIDENCIJA, bCAN_ADMINISTRATE)
                    form.ShowDialog()
                    If form.ISChanged Then ShowEvidencijaDetail = True
                Finally
                    form.Dispose()
                End Try
                form = Nothing

            ElseIf oEVIDENCIJA.CLASS_ID = 1 Then
                Dim form As New frm_EVIDENCIJA_CL1_PROCESI
                form.LoadData(oEVIDENCIJA, bCAN_ADMINISTRATE)
                form.ShowDialog()
                If form.ISChanged Then ShowEvidencijaDetail = True
                form.Dispose()
                form = Nothing


            ElseIf oEVIDENCIJA.CLASS_ID = 3 Then
                Dim form As New frm_EVIDENCIJA_CL3_UI
                form.LoadData(oEVIDENCIJA, bCAN_ADMINISTRATE)
                form.ShowDialog()
                If form.ISChanged Then ShowEvidencijaDetail = True
                form.Dispose()
                form = Nothing
            ElseIf oEVIDENCIJA.CLASS_ID = 4 Then
                Dim form As New frm_EVIDENCIJA_CL4_JAMSTVO
                form.LoadData(oEVIDENCIJA, bCAN_ADMINISTRATE)
                form.ShowDialog()
                If form.ISChanged Then ShowEvidencijaDetail = True
                form.Dispose()
                form = Nothing

            ElseIf oEVIDENCIJA.CLASS_ID = 5 Then
                Dim form As New frm_EVIDENCIJA_CL5_UG
                form.LoadData(oEVIDENCIJA, bCAN_ADMINISTRATE)
                form.ShowDialog()
                If form.ISChanged Then ShowEvidencijaDetail = True
                form.Dispose()
                form = Nothing

            ElseIf oEVIDENCIJA.CLASS_ID = 6 Then
                Dim form As New frm_EVIDENCIJA_CL6_NESUKLAD_PRO
                form.LoadData(oEVIDENCIJA, bCAN_ADMINISTRATE)
                form.ShowDialog()
                If form.ISChanged Then ShowEvidencijaDetail = True
                form.Dispose()
                form = Nothing


            ElseIf oEVIDENCIJA.TIP_ID = 5 Or oEVIDENCIJA.TIP_ID = 6 Then
                Dim form As New frm_EVIDENCIJA_CL3_UI
                form.LoadData(oEVIDENCIJA, bCAN_ADMINISTRATE)
                form.ShowDialog()
                If form.ISChanged Then ShowEvidencijaDetail = True
                form.Dispose()
                form = Nothing
            ElseIf oEVIDENCIJA.TIP_ID = 7 Then
                Dim form As New frm_EVIDENCIJA_CL4_JAMSTVO
                form.LoadData(oEVIDENCIJA, bCAN_ADMINISTRATE)
                form.ShowDialog()
                If form.ISChanged Then ShowEvidencijaDetail = True
                form.Dispose()
                form = Nothing
            End If



        Catch ex As Exception
            ' Only the exception message is shown. The function then returns whatever it had
            ' already set, which is False unless the dialog had closed with a change.
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' The form is chosen from local settings, not from the card. MEM_CARD_TYPE 1 takes precedence
    ''' over MEM_HAVE_ZADUZENJA. Every branch loads the same MEM_MembershipCard and returns the
    ''' form's IsChanged.
    ''' </summary>
    Public Function ShowMembershipCardlDetail(ByVal iID As Integer) As Boolean
        ShowMembershipCardlDetail = False
        Try
            If iID = 0 Then Exit Function
            If mod_Global.G_Postavke_LOCAL.MEM_CARD_TYPE = 1 Then
                Dim mMembershipCard As New MEM_MembershipCard(iID)
                Dim form As New frm_MEM_ClanskaIskaznica_TELRETRA
                form.LoadClanskaIskaznica(mMembershipCard)
                form.ShowDialog()
                If form.IsChanged Then ShowMembershipCardlDetail = True
                form.Dispose()
                form = Nothing
            Else
                ' Reached only when MEM_CARD_TYPE is not 1. The debts-enabled form is used only
                ' when MEM_HAVE_ZADUZENJA is set, and the plain card form otherwise.
                If mod_Global.G_Postavke_LOCAL.MEM_HAVE_ZADUZENJA Then
                    Dim mMembershipCard As New MEM_MembershipCard(iID)
                    Dim form As New frm_MEM_ClanskaIskaznicaZaduzenja
                    form.LoadClanskaIskaznica(mMembershipCard)
                    form.ShowDialog()
                    If form.IsChanged Then ShowMembershipCardlDetail = True
                    form.Dispose()
                    form = Nothing
                Else
                    Dim mMembershipCard As New MEM_MembershipCard(iID)
                    Dim form As New frm_MEM_ClanskaIskaznica
                    form.LoadClanskaIskaznica(mMembershipCard)
                    form.ShowDialog()
                    If form.IsChanged Then ShowMembershipCardlDetail = True
                    form.Dispose()
                    form = Nothing
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns True only if the chosen form reports IsChanged. ID 0 returns False without loading
    ''' anything.
    ''' </summary>
    Public Function ShowZaduzenjeDetail(ByVal iID As Integer) As Boolean
        ShowZaduzenjeDetail = False
        Try
            If iID = 0 Then Exit Function
            Dim oZADUZENJE As New MEM_Zaduzenja(iID)

            ' A positive MEM_ID sends the debt to the member form. A MEM_ID of 0 or below sends it
            ' to the finance form.
            If oZADUZENJE.MEM_ID > 0 Then
                Dim form As New frm_MEM_Zaduzenje
                form.LoadData(oZADUZENJE)
                form.ShowDialog()
                If form.IsChanged Then ShowZaduzenjeDetail = True
                form.Dispose()
                form = Nothing
            Else
                Dim form As New frm_FIN_Zaduzenje
                form.LoadData(oZADUZENJE)
                form.ShowDialog()
                If form.IsChanged Then ShowZaduzenjeDetail = True
                form.Dispose()
                form = Nothing
            End If


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Has a single path with no settings or type dispatch. ID 0 returns False, as the other Show
    ''' functions do.
    ''' </summary>
    Public Function ShowMjerenjaDetail(ByVal iID As Integer) As Boolean
        ShowMjerenjaDetail = False
        Try
            If iID = 0 Then Exit Function
            Dim oMJERENJE As New MEM_Measurement(iID)
            Dim form As New frm_MEM_Mjerenje
            form.LoadData(oMJERENJE)
            form.ShowDialog()
            If form.IsChanged Then ShowMjerenjaDetail = True
            form.Dispose()
            form = Nothing
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Writes into the caller's DataRow, which must already have every column named here. On any
    ''' exception the row is left partly filled, with no message.
    ''' </summary>
    Public Sub GetCompanyAddress(ByRef oRow As DataRow, ByVal oCompany As BASE_Company)
        Try
            oRow("COMPANY_ID") = oCompany.Company_ID
            oRow("CONTACT_ID") = New Guid
            oRow("COMPANY") = oCompany.CompanyName
            oRow("CONTACT") = ""
            oRow("ADRESA_NAZIV") = oCompany.CompanyName
            oRow("ADRESA_ULICA") = oCompany.ADDRES_STREET
            ' The postal code and city are joined by one space.
            oRow("ADRESA_ZIP_MJESTO") = oCompany.ADDRES_POSTALCODE + " " + oCompany.ADDRESS_CITY
            oRow("OSOBA") = ""
            ' OPIS is built from the three address columns just written, joined with CRLF: name,
            ' street, then postal code with city.
            oRow("OPIS") = oRow("ADRESA_NAZIV") + vbCrLf + oRow("ADRESA_ULICA") + vbCrLf + oRow("ADRESA_ZIP_MJESTO")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Like GetCompanyAddress, but the layout depends on whether the contact belongs to a company.
    ''' Failures are ignored, so the row may keep only the columns set before the error.
    ''' </summary>
    Public Sub GetContactAddress(ByRef oRow As DataRow, ByVal oContact As BASE_Contact)
        Try
            oRow("COMPANY_ID") = oContact.CompanyID
            oRow("CONTACT_ID") = oContact.Contact_ID
            oRow("COMPANY") = oContact.CompanyName
            oRow("ADRESA_ULICA") = oContact.Street
            oRow("ADRESA_ZIP_MJESTO") = oContact.ZIP + " " + oContact.Town

            ' CompanyID 0 marks a private person. Their full name becomes the address name, OSOBA
            ' stays empty and OPIS has three lines.
            If oContact.CompanyID = 0 Then
                oRow("CONTACT") = oContact.FIRST_NAME + " " + oContact.FamilyName
                oRow("ADRESA_NAZIV") = oContact.FIRST_NAME + " " + oContact.FamilyName
                oRow("OSOBA") = ""
                oRow("OPIS") = oRow("ADRESA_NAZIV") + vbCrLf + oRow("ADRESA_ULICA") + vbCrLf + oRow("ADRESA_ZIP_MJESTO")
            Else
                ' For a company contact, the company name heads the address and the person's name
                ' goes into OSOBA.
                oRow("CONTACT") = oContact.FIRST_NAME + " " + oContact.FamilyName
                oRow("ADRESA_NAZIV") = oContact.CompanyName
                oRow("OSOBA") = oContact.FIRST_NAME + " " + oContact.FamilyName

                ' OPIS gets a fourth line, "n/r " followed by the person's name, after the three
                ' address lines.
                oRow("OPIS") = oRow("ADRESA_NAZIV") + vbCrLf + oRow("ADRESA_ULICA") + vbCrLf + oRow("ADRESA_ZIP_MJESTO") + vbCrLf + "n/r " + oRow("OSOBA")
            End If


        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Overwrites sPath with one line per DataTable row. A file that cannot be opened shows a
    ''' message and exits before any row is read. Errors during writing close the stream and show a
    ''' message box, which can leave a partly written file.
    ''' </summary>
    Public Sub ExportBill_MICRONIC(ByVal sPath As String, ByVal oDT As DataTable)
        Dim sw As System.IO.StreamWriter = Nothing
        Try
            Try
                ' Code page 1250 is passed explicitly, so the output does not depend on the system
                ' default encoding.
                sw = New System.IO.StreamWriter(sPath, False, System.Text.Encoding.GetEncoding(1250))
            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
                Exit Sub
            End Try

            ' False disables user overrides, so Windows regional settings cannot change the
            ' output. The "F" format uses the separators and NumberDecimalDigits, so 12.5 is
            ' written as "12,500" and 1234.5 as "1234,500".
            Dim ci As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("hr-HR", False)
            Dim nfi As System.Globalization.NumberFormatInfo = ci.NumberFormat
            nfi.NumberDecimalSeparator = ","
            nfi.NumberGroupSeparator = ""
            nfi.NumberDecimalDigits = 3

            Dim sLine, sValue As String
            Dim dValue As Double
            ' Each field is inserted into the blank padding at a fixed column, and each field's
            ' maximum width ends before the next start. For example, a label of at most 15
            ' characters ends by column 14 and the first date starts at 17, and the 8-character
            ' dates at 17, 27 and 37 end at 24, 34 and 44. Each insert pushes the trailing spaces
            ' right, so later columns stay fixed.
            For i As Integer = 0 To oDT.Rows.Count - 1
                sLine = ""
                ' The 200 starting spaces, plus at least 24 date characters and 47 padded number
                ' characters, keep the line longer than 257. The last Insert index therefore never
                ' exceeds the line length.
                sLine = sLine.PadRight(200)

                'ID_PROMETNI_DOKUMENT
                sValue = mod_Global.GetStringValue(oDT.Rows(i), "BL_LABEL")
                If sValue.Length > 15 Then sValue = sValue.Substring(0, 15)
                sLine = sLine.Insert(0, sValue)

                'DATUM DOKUMENTA
                Dim dDate As DateTime = CDate(GetValue(oDT.Rows(i), "BL_DATE_DOCUMENT"))
                sValue = dDate.ToString("yyyyMMdd")
                sLine = sLine.Insert(17, sValue)

                'VALUTA DOKUMENTA
                dDate = CDate(GetValue(oDT.Rows(i), "BL_DATE_VALUTA"))
                sValue = dDate.ToString("yyyyMMdd")
                sLine = sLine.Insert(27, sValue)

                'VRIJEME ISPORUKE
                dDate = CDate(GetValue(oDT.Rows(i), "BL_DATE_DELIVERED"))
                sValue = dDate.ToString("yyyyMMdd")
                sLine = sLine.Insert(37, sValue)

                'NAZIV TVRTKE NARUČIVATELJA
                sValue = mod_Global.GetStringValue(oDT.Rows(i), "CompanyName")
                If sValue.Length > 30 Then sValue = sValue.Substring(0, 30)
                sLine = sLine.Insert(47, sValue)

                'OIB TVRTKE NARUČIVATELJA
                sValue = mod_Global.GetStringValue(oDT.Rows(i), "OIB")
                If sValue.Length > 18 Then sValue = sValue.Substring(0, 18)
                sLine = sLine.Insert(79, sValue)

                'ŠIFRA ARTIKLA
                sValue = mod_Global.GetStringValue(oDT.Rows(i), "ART_SIFRA")
                If sValue.Length > 27 Then sValue = sValue.Substring(0, 27)
                sLine = sLine.Insert(99, sValue)

                'NAZIV ARTIKLA
                sValue = mod_Global.GetStringValue(oDT.Rows(i), "ART_NAZIV")
                If sValue.Length > 50 Then sValue = sValue.Substring(0, 50)
                sLine = sLine.Insert(128, sValue)

                'MJERNA JEDINICA
                sValue = mod_Global.GetStringValue(oDT.Rows(i), "BA_MJERA")
                If sValue.Length > 10 Then sValue = sValue.Substring(0, 10)
                sLine = sLine.Insert(180, sValue)

                'KOLIČINA
                dValue = mod_Global.GetStringValue(oDT.Rows(i), "BA_COUNT")
                ' The text from the row is implicitly converted to Double and then formatted with
                ' three decimals and a comma. For example, 2 becomes "2,000", padded to 11
                ' characters. A longer value is not cut, so it pushes the later fields right.
                sValue = dValue.ToString("F", nfi).PadRight(11, Convert.ToChar(" "))
                sLine = sLine.Insert(192, sValue)

                'POREZNA STOPA
                dValue = mod_Global.GetStringValue(oDT.Rows(i), "TAX_VALUE")
                sValue = dValue.ToString("F", nfi).PadRight(7, Convert.ToChar(" "))
                sLine = sLine.Insert(205, sValue)

                'CIJENA NAKNADNA
                dValue = mod_Global.GetStringValue(oDT.Rows(i), "BA_PRICE")
                sValue = dValue.ToString("F", nfi).PadRight(11, Convert.ToChar(" "))
                sLine = sLine.Insert(214, sValue)

                'CIJENA NAKNADNA
                dValue = mod_Global.GetStringValue(oDT.Rows(i), "BA_MPC")
                sValue = dValue.ToString("F", nfi).PadRight(11, Convert.ToChar(" "))
                sLine = sLine.Insert(227, sValue)

                'POPUST
                dValue = mod_Global.GetStringValue(oDT.Rows(i), "BA_DISCOUNT")
                sValue = dValue.ToString("F", nfi).PadRight(7, Convert.ToChar(" "))
                sLine = sLine.Insert(240, sValue)

                'pantografska oznaka
                sValue = mod_Global.GetStringValue(oDT.Rows(i), "PTF_OZNAKA")
                If sValue.Length > 3 Then sValue = sValue.Substring(0, 3)
                sLine = sLine.Insert(249, sValue)

                'TIP_artikla
                sValue = mod_Global.GetStringValue(oDT.Rows(i), "TIP")
                ' Only values longer than 3 characters are shortened, and then to their first
                ' character. Values of 1 to 3 characters are written whole at column 254.
                If sValue.Length > 3 Then sValue = sValue.Substring(0, 1)
                sLine = sLine.Insert(254, sValue)

                'ukupna vrijednost
                dValue = mod_Global.GetStringValue(oDT.Rows(i), "BL_FIS_TOTAL")
                sValue = dValue.ToString("F", nfi).PadRight(11, Convert.ToChar(" "))
                sLine = sLine.Insert(257, sValue)

                ' Removes the padding left after the last field, so the line length varies with
                ' the data.
                sLine = sLine.TrimEnd()
                sw.WriteLine(sLine)
            Next

            ' The stream is closed only on the success path here. The Catch closes it when an
            ' error occurs.
            sw.Flush()
            sw.Close()

        Catch ex As Exception
            ' The cursor is reset before the message box, so the box is not shown with a busy
            ' cursor left over from the caller.
            If sw IsNot Nothing Then sw.Close()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            System.Windows.Forms.MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


    ''' <summary>
    ''' Maps import columns onto a new FIN_Artical, inserts it, and returns its ArticleID. Tax,
    ''' group and the three partner IDs are resolved through database lookups before the insert.
    ''' </summary>
    Public Function CreateNewArticleTelravoDoc(ByVal oROW As DataRow) As Integer
        Dim oArtikal As New FIN_Artical
        Dim DB_FIN As New DAL_DB_FINANCE(G_ConString)
        Dim oDB_BASE As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            oArtikal.NAZIV = mod_Global.GetStringValue(oROW, "ART_NAZIV")
            oArtikal.SIFRA_DOBAVLJACA = mod_Global.GetStringValue(oROW, "ART_SIFRA_DOBAVLJACA")
            oArtikal.MJERA = mod_Global.GetStringValue(oROW, "ART_MJERA")
            ' The default tax is used when TAX_VALUE is Nothing or the company is not in VAT.
            ' Otherwise the tax row is looked up by VAT value, PNP value and the margin flag. Or
            ' evaluates both sides.
            If mod_Global.GetValue(oROW, "TAX_VALUE") Is Nothing Or Not mod_Global.G_Postavke_DB.FIN_IS_IN_PDV Then
                oArtikal.TAXES_ID = mod_Global.G_Postavke_DB.DEFAULT_TAX_ID
            Else
                oArtikal.TAXES_ID = oDB_BASE.BASE_TAXES_GetByValue(mod_Global.GetValue(oROW, "TAX_VALUE"), mod_Global.GetValue(oROW, "TAX_PNP_VALUE"), mod_Global.GetValue(oROW, "TAX_IS_PP_MARZA"))
            End If
            ' The resolved tax row supplies the VAT and PNP percentages for the price derivation
            ' below.
            Dim oPDV As New BASE_TAX(oArtikal.TAXES_ID)

            oArtikal.PRICE_NABAVA = mod_Global.GetValue(oROW, "PRICE_NABAVA")
            oArtikal.SIFRA = mod_Global.GetStringValue(oROW, "ART_SIFRA")
            oArtikal.BAR_KOD = mod_Global.GetStringValue(oROW, "ART_BAR_KOD")
            ' A packaging quantity of 0 is stored as 1.
            If oArtikal.ART_PAKIRANJE = 0 Then
                oArtikal.ART_PAKIRANJE = 1
            End If
            oArtikal.POVRATNA_NAKNADA = CDbl(mod_Global.GetValue(oROW, "ART_POVRATNA_NAKNADA"))
            oArtikal.MPC = CDbl(mod_Global.GetValue(oROW, "STAVKA_PRODAJNI_MPC"))
            ' Only one of these two derivations can run. The first needs PRICE non-zero and the
            ' second needs PRICE zero. Example: PRICE 10, VAT 25, PNP 0 and fee 0.5 give MPC 10 ×
            ' 1.25 + 0.5 = 13.
            If oArtikal.MPC = 0 And Not oArtikal.PRICE = 0 Then
                oArtikal.MPC = oArtikal.PRICE * (1 + oPDV.IZNOS_PDV / 100 + oPDV.IZNOS_PNP / 100) + oArtikal.POVRATNA_NAKNADA
            End If
            ' This is the reverse of the formula above. Example: MPC 13, fee 0.5, VAT 25 and PNP 0
            ' give PRICE (13 − 0.5) × 100 / 125 = 10.
            If Not oArtikal.MPC = 0 And oArtikal.PRICE = 0 Then
                oArtikal.PRICE = (oArtikal.MPC - oArtikal.POVRATNA_NAKNADA) * 100 / (100 + oPDV.IZNOS_PDV + oPDV.IZNOS_PNP)
            End If
            oArtikal.GROUP_ID = DB_FIN.ARTIKALGRUPE_GetByName(CStr(mod_Global.GetValue(oROW, "ART_GROUP")))
            oArtikal.IS_USLUGA = mod_Global.GetValue(oROW, "ART_IS_USLUGA")
            oArtikal.IS_ROBA = mod_Global.GetValue(oROW, "ART_IS_ROBA")
            oArtikal.IS_MATERIJAL = mod_Global.GetValue(oROW, "ART_IS_MATERIJAL")
            ' If the row marks the article as neither service nor material, it becomes goods, so
            ' at least one of the three type flags is always True.
            If Not oArtikal.IS_USLUGA And Not oArtikal.IS_MATERIJAL Then
                oArtikal.IS_ROBA = True
            End If
            oArtikal.ISACTIVE = True
            oArtikal.JAMSTVO = mod_Global.GetValue(oROW, "ART_JAMSTVO")
            oArtikal.PP_PERCENTAGE = mod_Global.GetValue(oROW, "ART_PP_PERCENTAGE")
            oArtikal.DRZAVA_PORJEKLA = mod_Global.GetValue(oROW, "ZEMLJA_PORJEKLA")
            oArtikal.ART_SASTAV = mod_Global.GetValue(oROW, "SASTAV")

            Dim sPartner As String = mod_Global.GetValue(oROW, "DOBAVLJAC")
            ' Supplier, manufacturer and importer names are each passed to
            ' Company_GetOrInsertByName, and the returned company IDs are stored on the article.
            oArtikal.DOBAVLJAC_ID = oDB_BASE.Company_GetOrInsertByName(sPartner)
            sPartner = mod_Global.GetValue(oROW, "PROIZVODJAC")
            oArtikal.PROIZVODJAC_ID = oDB_BASE.Company_GetOrInsertByName(sPartner)
            sPartner = mod_Global.GetValue(oROW, "UVOZNIK")
            oArtikal.UVOZNIK_ID = oDB_BASE.Company_GetOrInsertByName(sPartner)
            oArtikal.ART_FIRST_MPC = mod_Global.GetValue(oROW, "PRVA_MPC_CIJENA")
            ' ArticleID is read after Insert and becomes the return value.
            oArtikal.Insert()
            CreateNewArticleTelravoDoc = oArtikal.ArticleID


        Catch ex As Exception
            ' Any failure shows the error and returns the ArticleID the object holds at that
            ' point.
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            CreateNewArticleTelravoDoc = oArtikal.ArticleID
        End Try
    End Function

    ''' <summary>
    ''' Works like CreateNewArticleTelravoDoc but reads the exchange column names. It also refuses a
    ''' row whose prices do not fit a zero VAT rate, and sets the type flags from the service flag
    ''' alone.
    ''' </summary>
    Public Function CreateNewArticleTelravoExchange(ByVal oROW As DataRow) As Integer
        Dim oArtikal As New FIN_Artical
        Dim DB_FIN As New DAL_DB_FINANCE(G_ConString)
        Dim oDB_BASE As New DAL_DB_BASE_MODUL(G_ConString)
        Try
            oArtikal.NAZIV = mod_Global.GetStringValue(oROW, "ArtikalNaziv")
            oArtikal.SIFRA_DOBAVLJACA = mod_Global.GetStringValue(oROW, "OZNAKA_DOBAVLJACA")
            oArtikal.MJERA = mod_Global.GetStringValue(oROW, "ArtikalJedinicaMjere")
            oArtikal.POVRATNA_NAKNADA = CDbl(mod_Global.GetValue(oROW, "Artiklal_PN"))
            oArtikal.MPC = mod_Global.GetValue(oROW, "Artiklal_MPC")
            Dim dPDV As Double = CDbl(mod_Global.GetValue(oROW, "Artiklal_PDV_Stopa"))
            ' A VAT rate of 0 is accepted only when fee plus VPC equals MPC, compared as Decimal.
            ' Example: fee 0.5, VPC 10 and MPC 13 give 10.5 ≠ 13, so a message is shown and −1 is
            ' returned without inserting.
            If dPDV = 0 And Not (CDec(oArtikal.POVRATNA_NAKNADA) + CDec(mod_Global.GetValue(oROW, "Artiklal_VPC"))) = CDec(oArtikal.MPC) Then
                System.Windows.Forms.MessageBox.Show("Nije upisana PDV stopa!")
                Return -1
            End If
            ' As in the Doc import, the default tax is used when the rate is Nothing or the
            ' company is not in VAT. Otherwise the rate, the PNP value and the margin flag select
            ' the tax row.
            If mod_Global.GetValue(oROW, "Artiklal_PDV_Stopa") Is Nothing Or Not mod_Global.G_Postavke_DB.FIN_IS_IN_PDV Then
                oArtikal.TAXES_ID = mod_Global.G_Postavke_DB.DEFAULT_TAX_ID
            Else
                oArtikal.TAXES_ID = oDB_BASE.BASE_TAXES_GetByValue(mod_Global.GetValue(oROW, "Artiklal_PDV_Stopa"), mod_Global.GetValue(oROW, "TAX_PNP_VALUE"), mod_Global.GetValue(oROW, "TAX_IS_PP_MARZA"))
            End If
            Dim oPDV As New BASE_TAX(oArtikal.TAXES_ID)
            oArtikal.PRICE_NABAVA = mod_Global.GetValue(oROW, "PRICE_NABAVA")
            oArtikal.SIFRA = mod_Global.GetStringValue(oROW, "ArtikalSIFRA")
            oArtikal.BAR_KOD = mod_Global.GetStringValue(oROW, "ArtikalBarCod")
            If oArtikal.ART_PAKIRANJE = 0 Then
                oArtikal.ART_PAKIRANJE = 1
            End If
            ' Uses the same forward and reverse price formulas as the Doc import, with the rates
            ' from the resolved tax row.
            If oArtikal.MPC = 0 And Not oArtikal.PRICE = 0 Then
                oArtikal.MPC = oArtikal.PRICE * (1 + oPDV.IZNOS_PDV / 100 + oPDV.IZNOS_PNP / 100) + oArtikal.POVRATNA_NAKNADA
            End If
            If Not oArtikal.MPC = 0 And oArtikal.PRICE = 0 Then
                oArtikal.PRICE = (oArtikal.MPC - oArtikal.POVRATNA_NAKNADA) * 100 / (100 + oPDV.IZNOS_PDV + oPDV.IZNOS_PNP)
            End If
            oArtikal.GROUP_ID = DB_FIN.ARTIKALGRUPE_GetByName(CStr(mod_Global.GetValue(oROW, "ArtikalGrupaNaziv")))
            oArtikal.IS_USLUGA = mod_Global.GetValue(oROW, "Artiklal_Usluga")
            ' A service gets only the service flag. Any other article is marked as both goods and
            ' material.
            If oArtikal.IS_USLUGA = True Then
                oArtikal.IS_ROBA = False
                oArtikal.IS_MATERIJAL = False
            Else
                oArtikal.IS_ROBA = True
                oArtikal.IS_MATERIJAL = True
            End If
            If Not oArtikal.IS_USLUGA And Not oArtikal.IS_MATERIJAL Then
                oArtikal.IS_ROBA = True
            End If
            oArtikal.ISACTIVE = True
            ' Insert is reached only after the zero-rate check passed. −1 is returned only by that
            ' check, and otherwise the result is the ArticleID, also from the Catch.
            oArtikal.Insert()
            CreateNewArticleTelravoExchange = oArtikal.ArticleID


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            CreateNewArticleTelravoExchange = oArtikal.ArticleID
        End Try
    End Function

End Module
