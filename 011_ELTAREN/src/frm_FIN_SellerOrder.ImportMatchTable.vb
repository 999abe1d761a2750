' Imports a supplier document into the open seller order and shows who created the order. The
' import reads the form's _dt table: its first row supplies the company, contact, description and
' document date, and every row becomes a line in a temporary review table laid out in one of two
' column schemes. Each line is matched to the article catalog by code, with the user confirming
' matches whose names differ. After the user approves the review grid, the matched lines are added
' to the order and the totals and company pricing are refreshed. _dt must be filled before
' LoadToMatchTable is called, and m_SellerOrder is changed along the way.
Imports DRATATO
Imports DRATATO.mod_Global

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Documents.Excel

Partial Public Class frm_FIN_SellerOrder
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Shows the order's creator and creation date in a small modal window; any exception is
    ''' swallowed, so a failure here never reaches the user.
    ''' </summary>
    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click

        Try
            ' When m_mode is 3 the button does nothing.
            If m_mode = 3 Then Exit Sub
            Dim frm As DRATATO.frm_BASE_CreationInfo = New DRATATO.frm_BASE_CreationInfo(m_SellerOrder.USER_CREATED, m_SellerOrder.DATE_CREATED)
            frm.StartPosition = FormStartPosition.Manual
            ' Places the window so that its top-right corner sits at the mouse pointer.
            frm.Location = New Point(System.Windows.Forms.Cursor.Position.X - frm.Width, System.Windows.Forms.Cursor.Position.Y)
            frm.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
            ' explicitly here.
            frm.Dispose()
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Any exception ends the import and is passed on to the caller, which shows it. Lines and header
    ''' values set before the failure stay on the form.
    ''' </summary>
    Public Sub LoadToMatchTable(dtImput As DataTable, Optional ByVal bIS_TELRAVO_DATOTEKA As Boolean = True)

        Try
            ' Returns silently when _dt is missing or has no rows, so nothing on the form changes.
            If _dt Is Nothing OrElse _dt.Rows.Count <= 0 Then Exit Sub

            ' Kreiraj temp tabelu za dodavanje stavki
            Dim tmpGRID_Stavke As New DataTable
            ' The review grid reads these column names back after OK: ART_ID, STAVKA_OPIS,
            ' QUANTITY, RABAT and ART_VPC. Renaming any of them breaks the final loop.
            tmpGRID_Stavke.Columns.Add("ART_ID", GetType(Integer))
            tmpGRID_Stavke.Columns.Add("ART_NAZIV_TELRAVO", GetType(String))
            tmpGRID_Stavke.Columns.Add("ART_NAZIV", GetType(String))
            tmpGRID_Stavke.Columns.Add("ART_SIFRA", GetType(String))
            tmpGRID_Stavke.Columns.Add("ART_SIFRA_DOBAVLJACA", GetType(String))
            tmpGRID_Stavke.Columns.Add("ART_GRUPA", GetType(String))
            tmpGRID_Stavke.Columns.Add("ART_BAR_KOD", GetType(String))
            tmpGRID_Stavke.Columns.Add("STAVKA_OPIS", GetType(String))
            tmpGRID_Stavke.Columns.Add("JED_MJERE", GetType(String))
            tmpGRID_Stavke.Columns.Add("QUANTITY", GetType(Double))
            tmpGRID_Stavke.Columns.Add("ART_VPC", GetType(Double))
            tmpGRID_Stavke.Columns.Add("ART_MPC", GetType(Double))
            tmpGRID_Stavke.Columns.Add("PRICE", GetType(Double))
            tmpGRID_Stavke.Columns.Add("PRICE_JED", GetType(Double))
            tmpGRID_Stavke.Columns.Add("RABAT", GetType(Double))
            tmpGRID_Stavke.Columns.Add("PRICE_TOTAL", GetType(Double))
            tmpGRID_Stavke.Columns.Add("PN", GetType(Double))
            tmpGRID_Stavke.Columns.Add("ART_IS_ROBA", GetType(Boolean))
            tmpGRID_Stavke.Columns.Add("ART_IS_MATERIJAL", GetType(Boolean))
            tmpGRID_Stavke.Columns.Add("ART_IS_USLUGA", GetType(Boolean))
            tmpGRID_Stavke.Columns.Add("ART_IS_KOMISIJA", GetType(Boolean))

            tmpGRID_Stavke.Columns.Add("ART_PP_PERCENTAGE", GetType(Double))
            tmpGRID_Stavke.Columns.Add("TAX_VALUE", GetType(Double))
            tmpGRID_Stavke.Columns.Add("TAX_PNP_VALUE", GetType(Double))
            tmpGRID_Stavke.Columns.Add("TAX_IS_PP_MARZA", GetType(Double))

            ' AKCIJE is filled with the literal text "AKCIJE" on every row.
            tmpGRID_Stavke.Columns.Add("AKCIJE", GetType(String))

            ' Kreiraj rows za temp grid
            Dim rowTMP As DataRow

            Dim intIndex As Integer


            Dim ART_ID As Integer
            Dim ART_SIFRA As String
            Dim ART_NAZIV As String
            Dim ART_NAZIV_TELRAVO As String
            Dim STAVKA_OPIS As String

            Dim ART_NABAVNA_CIJENA As Double
            Dim STAVKA_QUANTITY As Double


            ' A single data-access object serves the catalog lookups for all rows.
            Dim dr_art As DAL_DB_FINANCE = New DAL_DB_FINANCE(G_ConString)
            Dim dtTemp As DataTable

            ' Load_Postavke_RM is called only while G_RM_POSTAVKE is Nothing.
            If G_RM_POSTAVKE Is Nothing Then Load_Postavke_RM()

            Dim bTEMP As Boolean
            Dim dTEMP As Double

            Dim strCOMPANY_NAME As String
            Dim strCOMPANY_STREET As String
            Dim strCOMPANY_CITY As String
            Dim strCOMPANY_POSTALCODE As String
            Dim strCOMPANY_COUNTRY As String
            Dim strCOMPANY_OIB As String

            ' Header values come only from the first input row.
            If _dt.Rows.Count > 0 Then
                strCOMPANY_NAME = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "COMPANY_NAME")
                ' The company is resolved only when the first row has a company name. The database
                ' returns an existing company found by OIB or a newly inserted one.
                If strCOMPANY_NAME <> "" Then
                    strCOMPANY_NAME = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "COMPANY_NAME")
                    strCOMPANY_STREET = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "COMPANY_STREET")
                    strCOMPANY_CITY = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "COMPANY_CITY")
                    strCOMPANY_POSTALCODE = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "COMPANY_POSTALCODE")
                    strCOMPANY_COUNTRY = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "COMPANY_COUNTRY")
                    strCOMPANY_OIB = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "COMPANY_OIB")

                    Dim dr As New DRATATO.DAL_DB_BASE_MODUL(DRATATO.mod_Global.G_ConString)
                    dtTemp = dr.BASE_COMPANY_GetOrInsert_BY_OIB_EXTERNAL_PRODUX(strCOMPANY_NAME, strCOMPANY_STREET, strCOMPANY_POSTALCODE,
                                                          strCOMPANY_CITY, strCOMPANY_OIB, strCOMPANY_COUNTRY)
                    ' If the lookup returns no row, the order keeps its previous company and the
                    ' label is unchanged.
                    If dtTemp.Rows.Count > 0 Then
                        m_SellerOrder.COMPANY_ID = mod_Global.GetValue(dtTemp.Rows(0), "COMPANY_ID")
                        ' The returned table names this column CompanyName, while the input uses
                        ' COMPANY_NAME.
                        m_SellerOrder.COMPANY_NAME = mod_Global.GetValue(dtTemp.Rows(0), "CompanyName")
                        lblCompany.Text = m_SellerOrder.COMPANY_NAME
                    End If
                End If


                ' strCOMPANY_NAME is reused here to hold the contact's first name; the contact
                ' block runs only when that name is not empty.
                strCOMPANY_NAME = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "CONTACT_FIRST_NAME")
                If strCOMPANY_NAME <> "" Then
                    strCOMPANY_NAME = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "CONTACT_FIRST_NAME")

                    ' SIFRA carries the contact's last name and BAR_KOD carries the contact OIB.
                    ' Both are passed positionally to the get-or-insert call.
                    Dim SIFRA As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "CONTACT_LAST_NAME")
                    Dim CONTACT_ADDRESS_STREET As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "CONTAT_ADDRESS_STREET")
                    Dim CONTACT_ADDRESS_POSTALCODE As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "CONTACT_ADDRESS_POSTALCODE")
                    Dim CONTACT_ADDRESS_CITY As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "CONTACT_ADDRESS_CITY")

                    Dim CONTACT_ADDRESS_COUNTRY As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "CONTACT_ADDRESS_COUNTRY")
                    Dim BAR_KOD As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "CONTACT_OIB")

                    Dim dr As New DRATATO.DAL_DB_BASE_MODUL(DRATATO.mod_Global.G_ConString)
                    dtTemp = dr.BASE_CONTACT_GetOrInsert_EXTERNAL_PRODUX(strCOMPANY_NAME, SIFRA,
                                                                         CONTACT_ADDRESS_STREET, CONTACT_ADDRESS_POSTALCODE,
                                                        CONTACT_ADDRESS_CITY, CONTACT_ADDRESS_COUNTRY, BAR_KOD)
                    ' When no contact row comes back, the order keeps its previous contact.
                    If dtTemp.Rows.Count > 0 Then
                        m_SellerOrder.CONTACT_ID = mod_Global.GetValue(dtTemp.Rows(0), "ID")
                        m_SellerOrder.CONTACT_NAME = mod_Global.GetValue(dtTemp.Rows(0), "CONTACT_NAME")
                        lblContact.Text = m_SellerOrder.CONTACT_NAME

                    End If
                End If


                ' intIndex is still zero here, so the description comes from the first row. The
                ' marker *!* in the text is turned into line breaks.
                STAVKA_OPIS = DRATATO.mod_Global.GetStringValue(_dt.Rows(intIndex), "OFF_DESCRIPTION")
                STAVKA_OPIS = STAVKA_OPIS.Replace("*!*", ControlChars.NewLine)


                ' The imported text is appended to whatever is already in the box. Trim removes
                ' the leading line break when the box was empty.
                txtDescription.Text = txtDescription.Text + ControlChars.NewLine + STAVKA_OPIS
                txtDescription.Text = txtDescription.Text.Trim

                ' A bad or missing date must not stop the import, so this inner Try swallows its
                ' errors.
                Try
                    Dim str As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "DOC_DATE")
                    Dim dt_doc As DateTime
                    ' DOC_DATE is accepted only as eight digits: a four-digit year, then a
                    ' two-digit month, then a two-digit day. It becomes the order's document date;
                    ' any other length or a parse error is ignored.
                    If str.Length = 8 Then
                        ' CInt throws on non-digit characters, and New DateTime throws on an
                        ' impossible month or day such as 13. In both cases dtOrderDate keeps its
                        ' current value.
                        dt_doc = New DateTime(CInt(str.Substring(0, 4)), CInt(str.Substring(4, 2)), CInt(str.Substring(6, 2)))
                        dtOrderDate.Value = dt_doc
                    End If
                Catch ex As Exception
                End Try


            End If


            ' Builds one review row per input row, whether or not it later matches the catalog.
            For intIndex = 0 To _dt.Rows.Count - 1

                ' Each row has its own Try, so a failing row stops only its own filling and the
                ' loop continues with the next row.
                Try
                    ' The row is added before it is filled, so a row that fails partway stays in
                    ' the review table with the columns set so far.
                    rowTMP = tmpGRID_Stavke.Rows.Add()
                    ' ART_ID is reset so that a previous row's match cannot carry over.
                    ' rowTMP("ART_ID") is written only on a match; otherwise it stays empty.
                    ART_ID = 0

                    ' The flag chooses which input column names are read. Both branches fill the
                    ' same review columns.
                    If bIS_TELRAVO_DATOTEKA Then

                        ART_SIFRA = DRATATO.mod_Global.GetStringValue(_dt.Rows(intIndex), "ART_SIFRA")
                        ART_NAZIV = DRATATO.mod_Global.GetStringValue(_dt.Rows(intIndex), "ART_NAZIV")
                        ART_NABAVNA_CIJENA = mod_Global.GetValue(_dt.Rows(intIndex), "PRICE_NABAVA")
                        STAVKA_QUANTITY = mod_Global.GetValue(_dt.Rows(intIndex), "STAVKA_COUNT")


                        rowTMP("ART_NAZIV") = ART_NAZIV
                        rowTMP("ART_SIFRA") = ART_SIFRA

                        STAVKA_OPIS = DRATATO.mod_Global.GetStringValue(_dt.Rows(intIndex), "STAVKA_OPIS")
                        STAVKA_OPIS = STAVKA_OPIS.Replace("*!*", ControlChars.NewLine)
                        rowTMP("STAVKA_OPIS") = STAVKA_OPIS

                        rowTMP("ART_SIFRA_DOBAVLJACA") = DRATATO.mod_Global.GetStringValue(_dt.Rows(intIndex), "ART_SIFRA_DOBAVLJACA")
                        rowTMP("ART_GRUPA") = DRATATO.mod_Global.GetStringValue(_dt.Rows(intIndex), "ART_GROUP")
                        rowTMP("ART_BAR_KOD") = DRATATO.mod_Global.GetStringValue(_dt.Rows(intIndex), "ART_BAR_KOD")

                        rowTMP("JED_MJERE") = DRATATO.mod_Global.GetStringValue(_dt.Rows(intIndex), "ART_MJERA")
                        rowTMP("QUANTITY") = DRATATO.mod_Global.GetValue(_dt.Rows(intIndex), "STAVKA_COUNT")

                        dTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "STAVKA_PPRODAJNI_VPC")
                        rowTMP("ART_VPC") = dTEMP
                        dTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "STAVKA_PRODAJNI_MPC")
                        rowTMP("ART_MPC") = dTEMP

                        ' PRICE and PRICE_JED both take the purchase price from PRICE_NABAVA.
                        rowTMP("PRICE") = DRATATO.mod_Global.GetValue(_dt.Rows(intIndex), "PRICE_NABAVA")
                        rowTMP("PRICE_JED") = DRATATO.mod_Global.GetValue(_dt.Rows(intIndex), "PRICE_NABAVA")
                        ' The input's STAVKA_DISCOUNT becomes the RABAT column, which the final
                        ' loop passes as the line discount.
                        rowTMP("RABAT") = DRATATO.mod_Global.GetValue(_dt.Rows(intIndex), "STAVKA_DISCOUNT")


                        bTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "ART_IS_ROBA")
                        rowTMP("ART_IS_ROBA") = bTEMP

                        bTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "ART_IS_MATERIJAL")
                        rowTMP("ART_IS_MATERIJAL") = bTEMP

                        bTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "ART_IS_USLUGA")
                        rowTMP("ART_IS_USLUGA") = bTEMP

                        bTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "ART_IS_KOMISIJA")
                        rowTMP("ART_IS_KOMISIJA") = bTEMP

                        rowTMP("ART_PP_PERCENTAGE") = DRATATO.mod_Global.GetValue(_dt.Rows(intIndex), "ART_PP_PERCENTAGE")

                        rowTMP("TAX_VALUE") = DRATATO.mod_Global.GetValue(_dt.Rows(intIndex), "TAX_VALUE")
                        rowTMP("TAX_PNP_VALUE") = DRATATO.mod_Global.GetValue(_dt.Rows(intIndex), "TAX_PNP_VALUE")

                        bTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "TAX_IS_PP_MARZA")
                        rowTMP("TAX_IS_PP_MARZA") = bTEMP

                        rowTMP("PN") = DRATATO.mod_Global.GetValue(_dt.Rows(intIndex), "ART_POVRATNA_NAKNADA")

                        rowTMP("AKCIJE") = "AKCIJE"

                    Else

                        ' This layout uses different source names for the same data: SIFRA, NAZIV,
                        ' NAB_CIJENA, KOLICINA, OPIS, MJERA, DISCOUNT, PDV, PNP and
                        ' POVRATNA_NAKNADA.
                        ART_SIFRA = DRATATO.mod_Global.GetStringValue(_dt.Rows(intIndex), "SIFRA")
                        ART_NAZIV = DRATATO.mod_Global.GetStringValue(_dt.Rows(intIndex), "NAZIV")
                        ART_NABAVNA_CIJENA = mod_Global.GetValue(_dt.Rows(intIndex), "NAB_CIJENA")
                        STAVKA_QUANTITY = mod_Global.GetValue(_dt.Rows(intIndex), "KOLICINA")


                        rowTMP("ART_NAZIV") = ART_NAZIV
                        rowTMP("ART_SIFRA") = ART_SIFRA

                        STAVKA_OPIS = DRATATO.mod_Global.GetStringValue(_dt.Rows(intIndex), "OPIS")
                        STAVKA_OPIS = STAVKA_OPIS.Replace("*!*", ControlChars.NewLine)
                        rowTMP("STAVKA_OPIS") = STAVKA_OPIS

                        rowTMP("ART_SIFRA_DOBAVLJACA") = DRATATO.mod_Global.GetStringValue(_dt.Rows(intIndex), "OZNAKA_DOBAVLJACA")
                        rowTMP("ART_GRUPA") = DRATATO.mod_Global.GetStringValue(_dt.Rows(intIndex), "GRUPA")
                        rowTMP("ART_BAR_KOD") = DRATATO.mod_Global.GetStringValue(_dt.Rows(intIndex), "BARKOD")


                        rowTMP("JED_MJERE") = DRATATO.mod_Global.GetStringValue(_dt.Rows(intIndex), "MJERA")
                        ' Numeric values pass through the Double variable dTEMP, which converts
                        ' each one before it is stored.
                        dTEMP = mod_Global.GetValue(_dt.Rows(intIndex), "KOLICINA")
                        rowTMP("QUANTITY") = dTEMP

                        dTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "VPC")
                        rowTMP("ART_VPC") = dTEMP
                        dTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "MPC")
                        rowTMP("ART_MPC") = dTEMP

                        ' As in the other layout, NAB_CIJENA fills both PRICE and PRICE_JED.
                        dTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "NAB_CIJENA")
                        rowTMP("PRICE") = dTEMP
                        dTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "NAB_CIJENA")
                        rowTMP("PRICE_JED") = dTEMP
                        dTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "DISCOUNT")
                        rowTMP("RABAT") = dTEMP

                        bTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "ART_IS_ROBA")
                        rowTMP("ART_IS_ROBA") = bTEMP

                        bTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "ART_IS_MATERIJAL")
                        rowTMP("ART_IS_MATERIJAL") = bTEMP

                        bTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "ART_IS_USLUGA")
                        rowTMP("ART_IS_USLUGA") = bTEMP

                        bTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "ART_IS_KOMISIJA")
                        rowTMP("ART_IS_KOMISIJA") = bTEMP

                        dTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "ART_PP_PERCENTAGE")
                        rowTMP("ART_PP_PERCENTAGE") = dTEMP

                        dTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "PDV")
                        rowTMP("TAX_VALUE") = dTEMP
                        dTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "PNP")
                        rowTMP("TAX_PNP_VALUE") = dTEMP

                        bTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "TAX_IS_PP_MARZA")
                        rowTMP("TAX_IS_PP_MARZA") = bTEMP

                        dTEMP = mod_Global.GetValue(Me._dt.Rows(intIndex), "POVRATNA_NAKNADA")
                        rowTMP("PN") = dTEMP

                        rowTMP("AKCIJE") = "AKCIJE"



                    End If


                    ' The catalog is searched by article code only. A code with no catalog row
                    ' leaves ART_ID at zero, and that line is dropped after the review.
                    dtTemp = dr_art.FIN_ARTIKLI_GetBySifra(ART_SIFRA)
                    If dtTemp.Rows.Count > 0 Then

                        ART_NAZIV_TELRAVO = mod_Global.GetValue(dtTemp.Rows(0), "ART_NAZIV")
                        ' The name comparison ignores case, so "Kabel A" and "KABEL A" link
                        ' silently to the catalog article without asking.
                        If ART_NAZIV_TELRAVO.ToUpper.Equals(ART_NAZIV.ToUpper) Then
                            ART_ID = mod_Global.GetValue(dtTemp.Rows(0), "ART_ID")
                            ART_NAZIV_TELRAVO = mod_Global.GetValue(dtTemp.Rows(0), "ART_NAZIV")
                            rowTMP("ART_ID") = ART_ID
                            rowTMP("ART_NAZIV_TELRAVO") = ART_NAZIV_TELRAVO
                        ElseIf MessageBox.Show("Artikal ima istu šifru: '" & ART_SIFRA & "' ali različit naziv. Da li je artikal '" & ControlChars.NewLine & ART_NAZIV & "' istovjetan artiklu iz uvoza '" & ControlChars.NewLine & ART_NAZIV_TELRAVO & "'?", "UPIT", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                            ART_ID = mod_Global.GetValue(dtTemp.Rows(0), "ART_ID")
                            ART_NAZIV_TELRAVO = mod_Global.GetValue(dtTemp.Rows(0), "ART_NAZIV")

                            rowTMP("ART_ID") = ART_ID
                            rowTMP("ART_NAZIV_TELRAVO") = ART_NAZIV_TELRAVO

                        End If

                    End If

                Catch ex As Exception

                End Try

            Next

            ' The review dialog gets the whole temporary table, including rows that did not match.
            If _dt.Rows.Count > 0 Then

                ' Prikazi temp tabelu sa FORM ITEM GRID


                Dim frm As frm_ITEM_GRID
                frm = New frm_ITEM_GRID(41, tmpGRID_Stavke, False, False, Nothing, False, True, False, False)
                Dim strDESCRIPTION As String

                ' Order lines are added only when the dialog returns OK. On Cancel, no lines are
                ' added, but the company, contact, description and date set above stay on the
                ' form.
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    Dim dRabat As Double
                    Dim dCijena As Double

                    ' The rows are read from frm.M_DT, the dialog's table, so edits the user made
                    ' in the review grid are what get added.
                    For intIndex = 0 To frm.M_DT.Rows.Count - 1

                        ART_ID = mod_Global.GetValue(frm.M_DT.Rows(intIndex), "ART_ID")
                        strDESCRIPTION = mod_Global.GetStringValue(frm.M_DT.Rows(intIndex), "STAVKA_OPIS")
                        STAVKA_QUANTITY = mod_Global.GetValue(frm.M_DT.Rows(intIndex), "QUANTITY")
                        dRabat = mod_Global.GetValue(frm.M_DT.Rows(intIndex), "RABAT")
                        ' The line price is the sales wholesale price from ART_VPC, not the
                        ' purchase price stored in PRICE.
                        dCijena = mod_Global.GetValue(frm.M_DT.Rows(intIndex), "ART_VPC")
                        ' Without a registered sales licence, every imported line gets a price of
                        ' zero.
                        If G_LicenceStruct.IS_Prodaja_Registered = False Then dCijena = 0

                        ' Only rows linked to a catalog article become order lines.
                        If ART_ID > 0 Then
                            ' Math.Abs turns a negative quantity positive, so -3 is added as 3.
                            ' The discount and description come from the review row.
                            Call AddArticleToGrid(ART_ID, Math.Abs(STAVKA_QUANTITY), dRabat, dCijena, 0, strDESCRIPTION)
                        End If

                    Next

                End If
                ' The dialog is disposed whether it closed with OK or not.
                frm.Dispose()


            End If

            ' Recalculate and the company pricing run even when the review was cancelled, so
            ' totals reflect any company change made above.
            Recalculate()
            ' Uses m_SellerOrder.COMPANY_ID, which the import may have just replaced, so that
            ' company's rebate and special price list are applied.
            Call SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_SellerOrder.COMPANY_ID, 0)

            ' Commits any pending edits in the items grid to its data source.
            grdStavke.UpdateData()
        Catch ex As Exception
            ' A plain Throw rethrows the original exception with its stack trace intact.
            Throw
        End Try


    End Sub

End Class
