' Turns exported service-order rows into lines of this order. The form's _dt field is read and the
' parameter is not. Header data comes from the first imported row only: company, contact, the two
' notes, the service subject and the reception date. Every imported row becomes a line in a
' temporary matching table. Each line is looked up in the article catalogue by its code to find an
' article ID. After the user confirms the table in frm_ITEM_GRID, the confirmed lines are added to
' the order through AddArticle, and Recalculate_DOC runs last. With an empty _dt the method does
' nothing.
Partial Public Class frm_SER_ServisniNalog_AUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the article-matching table from the imported rows held in _dt and shows it for
    ''' confirmation. It then adds the confirmed lines to the order and recalculates it.
    ''' bIS_TELRAVO_DATOTEKA picks which column names are read from each row. A failing date or row
    ''' is skipped; any other exception ends the import and is passed on to the caller, which shows
    ''' it, and whatever ran before the failure stays applied.
    ''' </summary>
    Public Sub LoadToMatchTable(ByVal dtImput As DataTable, ByVal Optional bIS_TELRAVO_DATOTEKA As Boolean = True)
        Try
            ' Everything, including the final recalculation, is guarded by this check, so an empty
            ' import leaves the form untouched.
            If _dt.Rows.Count > 0 Then


                ' dt_TEMP is the table handed to frm_ITEM_GRID. Its columns are the names the
                ' grid's result table is later read by (ART_ID, STAVKA_OPIS, QUANTITY, RABAT,
                ' ART_VPC), so renaming one here breaks the read-back below.
                Dim dt_TEMP As New DataTable
                ' ART_ID is typed Int32 but only set on a catalogue match, so unmatched lines keep
                ' DBNull in this column.
                dt_TEMP.Columns.Add("ART_ID", Type.GetType("System.Int32"))

                dt_TEMP.Columns.Add("ART_NAZIV_TELRAVO", GetType(String))
                dt_TEMP.Columns.Add("ART_NAZIV", GetType(String))
                dt_TEMP.Columns.Add("ART_SIFRA", GetType(String))
                dt_TEMP.Columns.Add("ART_SIFRA_DOBAVLJACA", GetType(String))
                dt_TEMP.Columns.Add("ART_GRUPA", GetType(String))
                dt_TEMP.Columns.Add("ART_BAR_KOD", GetType(String))
                dt_TEMP.Columns.Add("STAVKA_OPIS", GetType(String))
                dt_TEMP.Columns.Add("JED_MJERE", GetType(String))
                dt_TEMP.Columns.Add("QUANTITY", GetType(Double))
                dt_TEMP.Columns.Add("ART_VPC", GetType(Double))
                dt_TEMP.Columns.Add("ART_MPC", GetType(Double))

                dt_TEMP.Columns.Add("PRICE", GetType(Double))
                dt_TEMP.Columns.Add("PRICE_JED", GetType(Double))

                dt_TEMP.Columns.Add("RABAT", GetType(Double))
                dt_TEMP.Columns.Add("PRICE_TOTAL", GetType(Double))
                dt_TEMP.Columns.Add("PN", GetType(Double))
                dt_TEMP.Columns.Add("ART_IS_ROBA", GetType(Boolean))
                dt_TEMP.Columns.Add("ART_IS_MATERIJAL", GetType(Boolean))
                dt_TEMP.Columns.Add("ART_IS_USLUGA", GetType(Boolean))

                dt_TEMP.Columns.Add("ART_IS_KOMISIJA", GetType(Boolean))

                dt_TEMP.Columns.Add("ART_PP_PERCENTAGE", GetType(Double))
                dt_TEMP.Columns.Add("TAX_VALUE", GetType(Double))
                dt_TEMP.Columns.Add("TAX_PNP_VALUE", GetType(Double))
                dt_TEMP.Columns.Add("TAX_IS_PP_MARZA", GetType(Double))

                dt_TEMP.Columns.Add("AKCIJE", GetType(String))

                ' One finance context is created before the loop and reused for every article
                ' lookup, instead of one per row.
                Dim DBContext As DAL_DB_FINANCE
                DBContext = New DAL_DB_FINANCE(DRATATO.mod_Global.G_ConString)

                ' Load_Postavke_RM is called only while G_RM_POSTAVKE is Nothing, so repeated
                ' imports on the same form don't call it again.
                If G_RM_POSTAVKE Is Nothing Then
                    Load_Postavke_RM()
                End If


                If _dt.Rows.Count > 0 Then

                    ' This gate reads the COMPANY_NAME column, so the company block runs only when
                    ' the first row carries a non-empty company name.
                    Dim COMPANY_OIB As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "COMPANY_NAME")

                    If COMPANY_OIB <> "" Then

                        Dim COMPANY_NAME As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "COMPANY_NAME")
                        Dim COMPANY_STREET As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "COMPANY_STREET")
                        Dim COMPANY_CITY As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "COMPANY_CITY")
                        Dim COMPANY_POSTALCODE As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "COMPANY_POSTALCODE")
                        Dim COMPANY_COUNTRY As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "COMPANY_COUNTRY")
                        ' The tax number used for the lookup is read from the COMPANY_OIB column
                        ' into COMPANY_OIB_2.
                        Dim COMPANY_OIB_2 As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "COMPANY_OIB")

                        Dim dbContextBase As DRATATO.DAL_DB_BASE_MODUL
                        dbContextBase = New DRATATO.DAL_DB_BASE_MODUL(DRATATO.mod_Global.G_ConString)

                        ' The call gets the company table by the given data, passing the OIB along
                        ' with name and address. Only the first returned row is used.
                        Dim dtCOMPANY As DataTable = dbContextBase.BASE_COMPANY_GetOrInsert_BY_OIB_EXTERNAL_PRODUX(COMPANY_NAME, COMPANY_STREET, COMPANY_POSTALCODE,
                            COMPANY_CITY, COMPANY_OIB_2, COMPANY_COUNTRY)

                        ' If no company row comes back, m_Nalog's company and lblCompany keep
                        ' their previous values.
                        If dtCOMPANY.Rows.Count > 0 Then

                            ' The company name comes from the column "CompanyName", not
                            ' "COMPANY_NAME" as in the import.
                            m_Nalog.COMPANY_ID = DRATATO.mod_Global.GetValue(dtCOMPANY.Rows(0), "COMPANY_ID")
                            m_Nalog.COMPANY_NAME = DRATATO.mod_Global.GetValue(dtCOMPANY.Rows(0), "CompanyName")
                            lblCompany.Text = m_Nalog.COMPANY_NAME
                        End If
                    End If

                    ' The variable COMPANY_OIB is reused here as a gate. The contact block runs
                    ' only when the first row's CONTACT_FIRST_NAME is non-empty.
                    COMPANY_OIB = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "CONTACT_FIRST_NAME")

                    If COMPANY_OIB <> "" Then

                        Dim CONTACT_FIRST_NAME As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "CONTACT_FIRST_NAME")
                        Dim CONTACT_LAST_NAME As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "CONTACT_LAST_NAME")
                        Dim CONTAT_ADDRESS_STREET As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "CONTAT_ADDRESS_STREET")
                        Dim CONTACT_ADDRESS_POSTALCODE As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "CONTACT_ADDRESS_POSTALCODE")
                        Dim CONTACT_ADDRESS_CITY As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "CONTACT_ADDRESS_CITY")
                        Dim CONTACT_ADDRESS_COUNTRY As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "CONTACT_ADDRESS_COUNTRY")
                        Dim CONTACT_OIB As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "CONTACT_OIB")

                        Dim dbContextBase As DRATATO.DAL_DB_BASE_MODUL
                        dbContextBase = New DRATATO.DAL_DB_BASE_MODUL(DRATATO.mod_Global.G_ConString)

                        ' Its result is handled like the company's: the first row supplies the
                        ' contact, and an empty table leaves the current contact unchanged.
                        Dim dtCONTACT As DataTable = dbContextBase.BASE_CONTACT_GetOrInsert_EXTERNAL_PRODUX(CONTACT_FIRST_NAME, CONTACT_LAST_NAME, CONTAT_ADDRESS_STREET,
                            CONTACT_ADDRESS_POSTALCODE, CONTACT_ADDRESS_CITY, CONTACT_ADDRESS_COUNTRY, CONTACT_OIB)

                        If dtCONTACT.Rows.Count > 0 Then

                            ' The contact ID is read from the column "ID" of the returned table.
                            m_Nalog.CONTACT_ID = DRATATO.mod_Global.GetValue(dtCONTACT.Rows(0), "ID")
                            m_Nalog.CONTACT_NAME = DRATATO.mod_Global.GetValue(dtCONTACT.Rows(0), "CONTACT_NAME")
                            lblContact.Text = m_Nalog.CONTACT_NAME
                        End If
                    End If

                    ' The marker "*!*" in the exported text stands for a line break and is turned
                    ' back into CRLF before display.
                    Dim NAPOMENA_KUPCA As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "SN_NAPOMENA")

                    NAPOMENA_KUPCA = NAPOMENA_KUPCA.Replace("*!*", vbCrLf)

                    ' The imported text is appended after the existing note on a new line. Trim
                    ' then removes the leading CRLF when the box was empty, and the trailing one
                    ' when the imported note is empty. For example, "" & CRLF & "Check pump"
                    ' becomes "Check pump".
                    txtNapomena.Text = txtNapomena.Text & vbCrLf & NAPOMENA_KUPCA
                    txtNapomena.Text = txtNapomena.Text.Trim()

                    ' NAPOMENA_KUPCA is reused for the internal note, which is merged into
                    ' txtNapomena_INTERNA the same way.
                    NAPOMENA_KUPCA = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "SN_NAPOMENA_INTERNAL")

                    NAPOMENA_KUPCA = NAPOMENA_KUPCA.Replace("*!*", vbCrLf)

                    txtNapomena_INTERNA.Text = txtNapomena_INTERNA.Text & vbCrLf & NAPOMENA_KUPCA
                    txtNapomena_INTERNA.Text = txtNapomena_INTERNA.Text.Trim()

                    ' The service subject is merged into txtPredmetServisa with the same
                    ' append-and-trim steps.
                    Dim SRV_DESCRIPTION As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "SN_PROIZVOD_OPREMA")

                    SRV_DESCRIPTION = SRV_DESCRIPTION.Replace("*!*", vbCrLf)

                    txtPredmetServisa.Text = txtPredmetServisa.Text & vbCrLf & SRV_DESCRIPTION
                    txtPredmetServisa.Text = txtPredmetServisa.Text.Trim()

                    Dim DOC_DATE_STR As String

                    ' This inner Try keeps a bad date from stopping the import. Setting
                    ' dtDatePrijem.Value also throws if the date lies outside the picker's
                    ' MinDate/MaxDate, and that failure is swallowed here too.
                    Try
                        DOC_DATE_STR = DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "DOC_DATE")
                        Dim _DOC_DATE As Date

                        ' Expects 8 digits: year in positions 0-3, month in 4-5, day in 6-7. The
                        ' date (the exported order's reception date) becomes this order's reception
                        ' date. Any other length is skipped, and an impossible month or day throws
                        ' into the empty Catch.
                        If DOC_DATE_STR.Length = 8 Then
                            _DOC_DATE = New Date(CInt(DOC_DATE_STR.Substring(0, 4)), CInt(DOC_DATE_STR.Substring(4, 2)), CInt(DOC_DATE_STR.Substring(6, 2)))
                            dtDatePrijem.Value = _DOC_DATE
                        End If
                    Catch ex As Exception

                    End Try

                End If

                ' Every imported row, including row 0 that supplied the header, becomes one line
                ' of the matching table.
                For i As Integer = 0 To _dt.Rows.Count - 1

                    Try
                        ' The row is added to dt_TEMP before any field is read. If a later read
                        ' throws, the partly filled row stays in the table; the Catch at the end
                        ' of the loop body swallows the error and the loop goes on.
                        Dim ROW_NEW As DataRow = dt_TEMP.Rows.Add()

                        ' ART_ID stays 0 unless the catalogue lookup below succeeds. The row's
                        ' ART_ID column is only written on a match.
                        Dim ART_ID As Integer = 0

                        Dim ART_SIFRA As String
                        Dim ART_NAZIV As String

                        ' The two branches fill the same dt_TEMP columns from different source
                        ' column names. The ART_IS_* flags and TAX_IS_PP_MARZA have the same names
                        ' in both formats.
                        If bIS_TELRAVO_DATOTEKA Then

                            ART_SIFRA = DRATATO.mod_Global.GetStringValue(_dt.Rows(i), "ART_SIFRA")
                            ART_NAZIV = DRATATO.mod_Global.GetStringValue(_dt.Rows(i), "ART_NAZIV")
                            Dim PRICE As Double = DRATATO.mod_Global.GetValue(_dt.Rows(i), "PRICE_NABAVA")
                            Dim QTY As Double = DRATATO.mod_Global.GetValue(_dt.Rows(i), "STAVKA_COUNT")

                            ROW_NEW.Item("ART_NAZIV") = ART_NAZIV
                            ROW_NEW.Item("ART_SIFRA") = ART_SIFRA

                            Dim STAVKA_OPIS As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(i), "STAVKA_OPIS")

                            ' Line descriptions use the same "*!*" line-break marker as the header
                            ' notes.
                            STAVKA_OPIS = STAVKA_OPIS.Replace("*!*", vbCrLf)

                            ROW_NEW.Item("STAVKA_OPIS") = STAVKA_OPIS
                            ROW_NEW.Item("ART_SIFRA_DOBAVLJACA") = DRATATO.mod_Global.GetStringValue(_dt.Rows(i), "ART_SIFRA_DOBAVLJACA")
                            ROW_NEW.Item("ART_GRUPA") = DRATATO.mod_Global.GetStringValue(_dt.Rows(i), "ART_GROUP")
                            ROW_NEW.Item("ART_BAR_KOD") = DRATATO.mod_Global.GetStringValue(_dt.Rows(i), "ART_BAR_KOD")
                            ROW_NEW.Item("JED_MJERE") = DRATATO.mod_Global.GetStringValue(_dt.Rows(i), "ART_MJERA")
                            ROW_NEW.Item("QUANTITY") = DRATATO.mod_Global.GetValue(_dt.Rows(i), "STAVKA_COUNT")

                            Dim ART_ROW_VPC As Double = DRATATO.mod_Global.GetValue(_dt.Rows(i), "STAVKA_PPRODAJNI_VPC")
                            ROW_NEW.Item("ART_VPC") = ART_ROW_VPC
                            ART_ROW_VPC = DRATATO.mod_Global.GetValue(_dt.Rows(i), "STAVKA_PRODAJNI_MPC")
                            ROW_NEW.Item("ART_MPC") = ART_ROW_VPC


                            ' PRICE and PRICE_JED both start as the purchase price from
                            ' PRICE_NABAVA.
                            ROW_NEW.Item("PRICE") = DRATATO.mod_Global.GetValue(_dt.Rows(i), "PRICE_NABAVA")
                            ROW_NEW.Item("PRICE_JED") = DRATATO.mod_Global.GetValue(_dt.Rows(i), "PRICE_NABAVA")
                            ROW_NEW.Item("RABAT") = DRATATO.mod_Global.GetValue(_dt.Rows(i), "STAVKA_DISCOUNT")
                            Dim ART_IS_ROBA As Boolean = DRATATO.mod_Global.GetValue(_dt.Rows(i), "ART_IS_ROBA")
                            ROW_NEW.Item("ART_IS_ROBA") = ART_IS_ROBA
                            Dim ART_IS_MATERIJAL As Boolean = DRATATO.mod_Global.GetValue(_dt.Rows(i), "ART_IS_MATERIJAL")
                            ROW_NEW.Item("ART_IS_MATERIJAL") = ART_IS_MATERIJAL
                            Dim ART_IS_USLUGA As Boolean = DRATATO.mod_Global.GetValue(_dt.Rows(i), "ART_IS_USLUGA")
                            ROW_NEW.Item("ART_IS_USLUGA") = ART_IS_USLUGA
                            Dim ART_IS_KOMISIJA As Boolean = DRATATO.mod_Global.GetValue(_dt.Rows(i), "ART_IS_KOMISIJA")
                            ROW_NEW.Item("ART_IS_KOMISIJA") = ART_IS_KOMISIJA
                            ROW_NEW.Item("ART_PP_PERCENTAGE") = DRATATO.mod_Global.GetValue(_dt.Rows(i), "ART_PP_PERCENTAGE")
                            ROW_NEW.Item("TAX_VALUE") = DRATATO.mod_Global.GetValue(_dt.Rows(i), "TAX_VALUE")
                            ROW_NEW.Item("TAX_PNP_VALUE") = DRATATO.mod_Global.GetValue(_dt.Rows(i), "TAX_PNP_VALUE")
                            ' A Boolean is stored into TAX_IS_PP_MARZA, which dt_TEMP declares as
                            ' Double, so the DataRow converts it when storing.
                            Dim TAX_IS_PP_MARGIN As Boolean = DRATATO.mod_Global.GetValue(_dt.Rows(i), "TAX_IS_PP_MARZA")
                            ROW_NEW.Item("TAX_IS_PP_MARZA") = TAX_IS_PP_MARGIN
                            ROW_NEW.Item("PN") = DRATATO.mod_Global.GetValue(_dt.Rows(i), "ART_POVRATNA_NAKNADA")
                            ' Every line gets the same literal text "AKCIJE" in this column,
                            ' whichever file format is read.
                            ROW_NEW.Item("AKCIJE") = "AKCIJE"
                        Else
                            ' In this branch the source columns carry the short names SIFRA,
                            ' NAZIV, NAB_CIJENA, KOLICINA and so on.
                            ART_SIFRA = DRATATO.mod_Global.GetStringValue(_dt.Rows(i), "SIFRA")
                            ART_NAZIV = DRATATO.mod_Global.GetStringValue(_dt.Rows(i), "NAZIV")
                            Dim PRICE As Double = DRATATO.mod_Global.GetValue(_dt.Rows(i), "NAB_CIJENA")
                            Dim QTY As Double = DRATATO.mod_Global.GetValue(_dt.Rows(i), "KOLICINA")

                            ROW_NEW.Item("ART_NAZIV") = ART_NAZIV
                            ROW_NEW.Item("ART_SIFRA") = ART_SIFRA

                            Dim STAVKA_OPIS As String = DRATATO.mod_Global.GetStringValue(_dt.Rows(i), "OPIS")

                            STAVKA_OPIS = STAVKA_OPIS.Replace("*!*", vbCrLf)

                            ROW_NEW.Item("STAVKA_OPIS") = STAVKA_OPIS
                            ROW_NEW.Item("ART_SIFRA_DOBAVLJACA") = DRATATO.mod_Global.GetStringValue(_dt.Rows(i), "OZNAKA_DOBAVLJACA")
                            ROW_NEW.Item("ART_GRUPA") = DRATATO.mod_Global.GetStringValue(_dt.Rows(i), "GRUPA")
                            ROW_NEW.Item("ART_BAR_KOD") = DRATATO.mod_Global.GetStringValue(_dt.Rows(i), "BARKOD")
                            ROW_NEW.Item("JED_MJERE") = DRATATO.mod_Global.GetStringValue(_dt.Rows(i), "MJERA")
                            ' ART_ROW_VPC serves as one scratch variable for every numeric field
                            ' in this branch, quantity and prices included, not only the VPC.
                            Dim ART_ROW_VPC As Double = DRATATO.mod_Global.GetValue(_dt.Rows(i), "KOLICINA")
                            ROW_NEW.Item("QUANTITY") = ART_ROW_VPC
                            ART_ROW_VPC = DRATATO.mod_Global.GetValue(_dt.Rows(i), "VPC")
                            ROW_NEW.Item("ART_VPC") = ART_ROW_VPC
                            ART_ROW_VPC = DRATATO.mod_Global.GetValue(_dt.Rows(i), "MPC")
                            ROW_NEW.Item("ART_MPC") = ART_ROW_VPC

                            ' As in the other branch, PRICE and PRICE_JED are both taken from the
                            ' purchase price NAB_CIJENA.
                            ART_ROW_VPC = DRATATO.mod_Global.GetValue(_dt.Rows(i), "NAB_CIJENA")
                            ROW_NEW.Item("PRICE") = ART_ROW_VPC
                            ART_ROW_VPC = DRATATO.mod_Global.GetValue(_dt.Rows(i), "NAB_CIJENA")
                            ROW_NEW.Item("PRICE_JED") = ART_ROW_VPC
                            ART_ROW_VPC = DRATATO.mod_Global.GetValue(_dt.Rows(i), "DISCOUNT")
                            ROW_NEW.Item("RABAT") = ART_ROW_VPC
                            Dim ART_IS_ROBA As Boolean = DRATATO.mod_Global.GetValue(_dt.Rows(i), "ART_IS_ROBA")
                            ROW_NEW.Item("ART_IS_ROBA") = ART_IS_ROBA
                            Dim ART_IS_MATERIJAL As Boolean = DRATATO.mod_Global.GetValue(_dt.Rows(i), "ART_IS_MATERIJAL")
                            ROW_NEW.Item("ART_IS_MATERIJAL") = ART_IS_MATERIJAL
                            Dim ART_IS_USLUGA As Boolean = DRATATO.mod_Global.GetValue(_dt.Rows(i), "ART_IS_USLUGA")
                            ROW_NEW.Item("ART_IS_USLUGA") = ART_IS_USLUGA
                            Dim ART_IS_KOMISIJA As Boolean = DRATATO.mod_Global.GetValue(_dt.Rows(i), "ART_IS_KOMISIJA")
                            ROW_NEW.Item("ART_IS_KOMISIJA") = ART_IS_KOMISIJA
                            ART_ROW_VPC = DRATATO.mod_Global.GetValue(_dt.Rows(i), "ART_PP_PERCENTAGE")
                            ROW_NEW.Item("ART_PP_PERCENTAGE") = ART_ROW_VPC
                            ART_ROW_VPC = DRATATO.mod_Global.GetValue(_dt.Rows(i), "PDV")
                            ROW_NEW.Item("TAX_VALUE") = ART_ROW_VPC
                            ART_ROW_VPC = DRATATO.mod_Global.GetValue(_dt.Rows(i), "PNP")
                            ROW_NEW.Item("TAX_PNP_VALUE") = ART_ROW_VPC
                            Dim TAX_IS_PP_MARGIN As Boolean = DRATATO.mod_Global.GetValue(_dt.Rows(i), "TAX_IS_PP_MARZA")
                            ROW_NEW.Item("TAX_IS_PP_MARZA") = TAX_IS_PP_MARGIN
                            ART_ROW_VPC = DRATATO.mod_Global.GetValue(_dt.Rows(i), "POVRATNA_NAKNADA")
                            ROW_NEW.Item("PN") = ART_ROW_VPC
                            ROW_NEW.Item("AKCIJE") = "AKCIJE"
                        End If


                        ' The catalogue is searched by article code only. When the lookup returns
                        ' several rows, only the first is compared and used.
                        Dim dt As DataTable = DBContext.FIN_ARTIKLI_GetBySifra(ART_SIFRA)

                        ' A code not found in the catalogue leaves ART_ID as DBNull, and the line
                        ' is later dropped by the ART_ID > 0 filter.
                        If dt.Rows.Count > 0 Then
                            Dim NAZIV As String = DRATATO.mod_Global.GetValue(dt.Rows(0), "ART_NAZIV")

                            ' Names are compared case-insensitively, so "Filter ulja" and "FILTER
                            ' ULJA" match without asking the user.
                            If NAZIV.ToUpper.Equals(ART_NAZIV.ToUpper) Then
                                ART_ID = DRATATO.mod_Global.GetValue(dt.Rows(0), "ART_ID")
                                NAZIV = DRATATO.mod_Global.GetValue(dt.Rows(0), "ART_NAZIV")

                                ROW_NEW.Item("ART_ID") = ART_ID
                                ROW_NEW.Item("ART_NAZIV_TELRAVO") = NAZIV
                            Else
                                ' The question is asked once per mismatched row, during the loop
                                ' and before the grid is shown. Answering No leaves the line
                                ' unmatched.
                                If MessageBox.Show("Artikal ima istu šifru: '" & ART_SIFRA & "' ali različit naziv. Da li je artikal '" & vbCrLf & ART_NAZIV & "' istovjetan artiklu iz uvoza '" & vbCrLf & NAZIV & "'?", "UPIT", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                                    ART_ID = DRATATO.mod_Global.GetValue(dt.Rows(0), "ART_ID")
                                    NAZIV = DRATATO.mod_Global.GetValue(dt.Rows(0), "ART_NAZIV")

                                    ROW_NEW.Item("ART_ID") = ART_ID
                                    ROW_NEW.Item("ART_NAZIV_TELRAVO") = NAZIV
                                End If
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                Next


                If _dt.Rows.Count > 0 Then
                    ' The grid receives dt_TEMP for the user to review. Its result is read from
                    ' M_DT afterwards, not from dt_TEMP.
                    Dim _FrmMatch As New frm_ITEM_GRID(FORMS_LIST.OBRAZAC_SERVISNOG_NALOGA, dt_TEMP, False, False, Nothing, False, True, False, False)

                    ' Any result other than OK adds nothing, but the recalculation below still
                    ' runs.
                    If _FrmMatch.ShowDialog() = DialogResult.OK Then

                        ' Lines are taken from the grid's result table in its row order, so edits
                        ' made in the grid (quantity, discount, article) are what reach the order.
                        For i As Integer = 0 To _FrmMatch.M_DT.Rows.Count - 1
                            Dim ART_ID As Integer = DRATATO.mod_Global.GetValue(_FrmMatch.M_DT.Rows(i), "ART_ID")
                            Dim layou_STAVKA_OPIS As String = DRATATO.mod_Global.GetStringValue(_FrmMatch.M_DT.Rows(i), "STAVKA_OPIS")
                            Dim SRV_STAVKA_QTY As Double = DRATATO.mod_Global.GetValue(_FrmMatch.M_DT.Rows(i), "QUANTITY")
                            Dim STAVKA_Discount As Double = DRATATO.mod_Global.GetValue(_FrmMatch.M_DT.Rows(i), "RABAT")
                            Dim ART_ROW_VPC As Double = DRATATO.mod_Global.GetValue(_FrmMatch.M_DT.Rows(i), "ART_VPC")

                            ' Without a registered sales licence the selling price is passed as 0
                            ' for every line.
                            If DRATATO.mod_Global.G_LicenceStruct.IS_Prodaja_Registered = False Then
                                ART_ROW_VPC = 0
                            End If

                            ' Lines left without an article ID are skipped silently.
                            If ART_ID > 0 Then
                                ' The quantity is passed as its absolute value, so an imported
                                ' quantity of -3 adds 3.
                                AddArticle(ART_ID, Math.Abs(SRV_STAVKA_QTY), layou_STAVKA_OPIS, ART_ROW_VPC, STAVKA_Discount)
                            End If
                        Next

                    End If

                    ' The grid form is disposed after its result table has been read, whatever the
                    ' dialog returned.
                    _FrmMatch.Dispose()

                End If

                ' The document is recalculated once after all lines are added, rather than once
                ' per AddArticle call. Then grdStavke.UpdateData runs.
                Recalculate_DOC()
                grdStavke.UpdateData()

            End If


        Catch ex As Exception
            ' Throw without an argument passes the same exception on with its original stack
            ' trace.
            Throw
        End Try
    End Sub
End Class
