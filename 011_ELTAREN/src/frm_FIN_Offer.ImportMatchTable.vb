' Imports the rows already loaded into _dt into the open offer. The first row supplies the
' customer company, the contact, the note text and a DOC_DATE value, and every row becomes a
' candidate item in a match table. Each candidate is looked up by article code. A case-insensitive
' name match links it automatically, while a differing name asks the user. The table is then shown
' in frm_ITEM_GRID, and on OK each returned row with an article id is passed to AddArticleToGrid.
' After that come Recalculate and SetCompany_AutoRabat_PosebniCjenik with the offer's company id.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_FIN_Offer

    Inherits System.Windows.Forms.Form

#Region "PUBLIC PROPERTIES"

#Region "DODAVANJE IZ WORD DOKUMENTA"

#End Region


#End Region


#Region "DODAVANJE IZ WORD DOKUMENTA"


    ''' <summary>
    ''' Builds a match table from the rows in _dt and resolves the offer's customer and contact. It
    ''' then lets the user pick which matched items go into the offer. Any exception outside the
    ''' per-row block ends the import and shows its message.
    ''' </summary>
    Public Sub LoadToMatchTable(ByVal dtImput As DataTable, Optional ByVal bIS_TELRAVO_DATOTEKA As Boolean = True)
        ' Work done before a failure stays in place: a company or contact already set on m_Offer
        ' and items already passed to AddArticleToGrid are not rolled back.
        Try


            ' An empty _dt does nothing at all: no master data update, no dialog, no Recalculate
            ' and no grid update.
            If _dt.Rows.Count > 0 Then
                ' Both source layouts below write into these same columns. The dialog and the
                ' later read-back by name (ART_ID, STAVKA_OPIS, QUANTITY, RABAT, ART_VPC)
                ' therefore see one shape whatever bIS_TELRAVO_DATOTEKA is.
                Dim dtToMatch As New DataTable
                ' ART_ID is left empty here and is only filled once the code lookup after the
                ' branch links the row to an existing article.
                dtToMatch.Columns.Add("ART_ID", GetType(Integer))
                dtToMatch.Columns.Add("ART_NAZIV_TELRAVO", GetType(String))
                dtToMatch.Columns.Add("ART_NAZIV", GetType(String))
                dtToMatch.Columns.Add("ART_SIFRA", GetType(String))
                dtToMatch.Columns.Add("ART_SIFRA_DOBAVLJACA", GetType(String))
                dtToMatch.Columns.Add("ART_GRUPA", GetType(String))
                dtToMatch.Columns.Add("ART_BAR_KOD", GetType(String))
                dtToMatch.Columns.Add("STAVKA_OPIS", GetType(String))
                dtToMatch.Columns.Add("JED_MJERE", GetType(String))
                dtToMatch.Columns.Add("QUANTITY", GetType(Double))
                dtToMatch.Columns.Add("ART_VPC", GetType(Double))
                dtToMatch.Columns.Add("ART_MPC", GetType(Double))
                dtToMatch.Columns.Add("PRICE", GetType(Double))
                dtToMatch.Columns.Add("PRICE_JED", GetType(Double))
                dtToMatch.Columns.Add("RABAT", GetType(Double))
                dtToMatch.Columns.Add("PRICE_TOTAL", GetType(Double))
                dtToMatch.Columns.Add("PN", GetType(Double))

                dtToMatch.Columns.Add("ART_IS_ROBA", GetType(Boolean))
                dtToMatch.Columns.Add("ART_IS_MATERIJAL", GetType(Boolean))
                dtToMatch.Columns.Add("ART_IS_USLUGA", GetType(Boolean))
                dtToMatch.Columns.Add("ART_IS_KOMISIJA", GetType(Boolean))

                dtToMatch.Columns.Add("ART_PP_PERCENTAGE", GetType(Double))
                dtToMatch.Columns.Add("TAX_VALUE", GetType(Double))
                dtToMatch.Columns.Add("TAX_PNP_VALUE", GetType(Double))

                dtToMatch.Columns.Add("TAX_IS_PP_MARZA", GetType(Double))
                dtToMatch.Columns.Add("AKCIJE", GetType(String))


                ' One data access object is created here and reused for the per-row article
                ' lookups in the loop.
                Dim dr As New DAL_DB_FINANCE(G_ConString)

                ' G_RM_POSTAVKE is loaded lazily, only when it is still Nothing, before any rows
                ' are processed.
                If G_RM_POSTAVKE Is Nothing Then
                    Load_Postavke_RM()
                End If

                '-------------------------------------------------------------------------------
                'UPDATE MASTER PODATAKA (COMPANY I CONTACT)

                If _dt.Rows.Count > 0 Then

                    ' Header data is read from row 0 only; company, contact, note and date in
                    ' later rows are ignored.
                    Dim COMPANY_NAME As String = GetStringValue(_dt.Rows(0), "COMPANY_NAME")
                    If COMPANY_NAME <> "" Then
                        Dim NAME As String = GetStringValue(_dt.Rows(0), "COMPANY_NAME")
                        Dim STREET As String = GetStringValue(_dt.Rows(0), "COMPANY_STREET")

                        Dim CITY As String = GetStringValue(_dt.Rows(0), "COMPANY_CITY")
                        Dim POST_CODE As String = GetStringValue(_dt.Rows(0), "COMPANY_POSTALCODE")
                        Dim COUNTRY As String = GetStringValue(_dt.Rows(0), "COMPANY_COUNTRY")
                        Dim OIB As String = GetStringValue(_dt.Rows(0), "COMPANY_OIB")

                        Dim dr_Insert As New DAL_DB_BASE_MODUL(G_ConString)
                        ' The header company fields go to the data layer. COMPANY_ID and
                        ' CompanyName come from its first returned row, and when no row comes back
                        ' the offer keeps its previous company and label.
                        Dim dt_Insert = dr_Insert.BASE_COMPANY_GetOrInsert_BY_OIB_EXTERNAL_PRODUX(NAME, STREET, POST_CODE, CITY, OIB, COUNTRY)
                        If dt_Insert.Rows.Count > 0 Then
                            m_Offer.COMPANY_ID = GetValue(dt_Insert.Rows(0), "COMPANY_ID")
                            m_Offer.COMPANY_NAME = GetValue(dt_Insert.Rows(0), "CompanyName")
                            lblCompany.Text = m_Offer.COMPANY_NAME
                        End If
                    End If


                    ' The COMPANY_NAME variable is reused to hold the contact first name. The
                    ' contact is resolved only when that name is non-empty, independently of
                    ' whether a company was found.
                    COMPANY_NAME = GetStringValue(_dt.Rows(0), "CONTACT_FIRST_NAME")
                    If COMPANY_NAME <> "" Then
                        Dim FIRST_NAME As String = GetStringValue(_dt.Rows(0), "CONTACT_FIRST_NAME")
                        Dim LAST_NAME As String = GetStringValue(_dt.Rows(0), "CONTACT_LAST_NAME")
                        Dim STREET As String = GetStringValue(_dt.Rows(0), "CONTAT_ADDRESS_STREET")
                        Dim POST_CODE As String = GetStringValue(_dt.Rows(0), "CONTACT_ADDRESS_POSTALCODE")
                        Dim CITY As String = GetStringValue(_dt.Rows(0), "CONTACT_ADDRESS_CITY")
                        Dim COUNTRY As String = GetStringValue(_dt.Rows(0), "CONTACT_ADDRESS_COUNTRY")
                        Dim OIB As String = GetStringValue(_dt.Rows(0), "CONTACT_OIB")

                        Dim dr_Insert As New DAL_DB_BASE_MODUL(G_ConString)
                        Dim dt_Insert = dr_Insert.BASE_CONTACT_GetOrInsert_EXTERNAL_PRODUX(FIRST_NAME, LAST_NAME, STREET, POST_CODE, CITY, COUNTRY, OIB)
                        If dt_Insert.Rows.Count > 0 Then
                            ' The contact id is read from the "ID" column and its display name
                            ' from "CONTACT_NAME", unlike the company block's column names.
                            m_Offer.CONTACT_ID = GetValue(dt_Insert.Rows(0), "ID")
                            m_Offer.CONTACT_NAME = GetValue(dt_Insert.Rows(0), "CONTACT_NAME")
                            lblContact.Text = m_Offer.CONTACT_NAME
                        End If
                    End If


                    '------------------------------------------------------------------------
                    'NAPOMENA 
                    Dim STAVKA_OPIS As String = GetStringValue(_dt.Rows(0), "OFF_DESCRIPTION")
                    ' Every "*!*" sequence in the imported text becomes a line break before it
                    ' reaches the note box.
                    STAVKA_OPIS = STAVKA_OPIS.Replace("*!*", vbCrLf)
                    ' The text is appended after a line break and then trimmed. When the box was
                    ' empty, "" & vbCrLf & "Text" becomes just "Text", with no leading blank line.
                    txtNapomena.Text = txtNapomena.Text & vbCrLf & STAVKA_OPIS
                    txtNapomena.Text = txtNapomena.Text.Trim

                    ' DOC_DT keeps the default Date value unless DOC_DATE is exactly 8 characters
                    ' and parses. Any conversion error is swallowed by the inner Catch.
                    Dim DOC_DT As Date
                    Try

                        'DOC_DATE 20221030
                        Dim DOC_DATE As String = GetStringValue(_dt.Rows(0), "DOC_DATE")

                        If DOC_DATE.Length = 8 Then
                            ' Characters 0–3 are read as the year, 4–5 as the month and 6–7 as the
                            ' day. An out-of-range month or day throws and is swallowed by the
                            ' Catch.
                            DOC_DT = New Date(CInt(DOC_DATE.Substring(0, 4)), CInt(DOC_DATE.Substring(4, 2)), CInt(DOC_DATE.Substring(6, 2)))
                        End If

                    Catch ex As Exception

                    End Try
                End If


                '-------------------------------------------------------------------------------

                For i As Integer = 0 To _dt.Rows.Count - 1
                    ' Each source row has its own Try, so one bad row does not stop the others.
                    ' The row was already added to dtToMatch, so after a failure it stays there
                    ' with whatever columns were filled, and no message is shown.
                    Try

                        ' Rows.Add with no arguments appends an empty row at once; the columns are
                        ' then set one by one through the returned row.
                        Dim row = dtToMatch.Rows.Add
                        Dim ART_ID As Integer = 0
                        Dim ART_SIFRA As String
                        Dim ART_NAZIV As String
                        ' True reads the column names of the first source layout, False those of
                        ' the second. Both fill the same match columns.
                        If bIS_TELRAVO_DATOTEKA Then

                            '  PRICE_NABAVA / STAVKA_PPRODAJNI_VPC / STAVKA_PRODAJNI_MPC / 
                            ART_SIFRA = GetStringValue(_dt.Rows(i), "ART_SIFRA")
                            ' ART_SIFRA and ART_NAZIV are kept in locals because the catalogue
                            ' lookup after the branch needs them for both layouts.
                            ART_NAZIV = GetStringValue(_dt.Rows(i), "ART_NAZIV")
                            Dim PRICE_NABAVA As Double = GetValue(_dt.Rows(i), "PRICE_NABAVA")
                            Dim COUNT As Double = GetValue(_dt.Rows(i), "STAVKA_COUNT")

                            row("ART_NAZIV") = ART_NAZIV
                            row("ART_SIFRA") = ART_SIFRA

                            Dim STAVKA_OPIS As String = GetStringValue(_dt.Rows(i), "STAVKA_OPIS")
                            STAVKA_OPIS = STAVKA_OPIS.Replace("*!*", vbCrLf)
                            row("STAVKA_OPIS") = STAVKA_OPIS
                            row("ART_SIFRA_DOBAVLJACA") = GetStringValue(_dt.Rows(i), "ART_SIFRA_DOBAVLJACA")
                            row("ART_GRUPA") = GetStringValue(_dt.Rows(i), "ART_GROUP")
                            row("ART_BAR_KOD") = GetStringValue(_dt.Rows(i), "ART_BAR_KOD")
                            row("JED_MJERE") = GetStringValue(_dt.Rows(i), "ART_MJERA")

                            ' The quantity is copied with its sign. The sign is only dropped
                            ' later, when items are added to the offer.
                            row("QUANTITY") = GetValue(_dt.Rows(i), "STAVKA_COUNT")

                            Dim ART_VPC As Double = GetValue(_dt.Rows(i), "STAVKA_PPRODAJNI_VPC")
                            row("ART_VPC") = ART_VPC

                            Dim ART_MPC As Double = GetValue(_dt.Rows(i), "STAVKA_PRODAJNI_MPC")
                            row("ART_MPC") = ART_MPC

                            ' PRICE and PRICE_JED both take the purchase price. The price later
                            ' passed to the offer is ART_VPC, not these.
                            row("PRICE") = GetValue(_dt.Rows(i), "PRICE_NABAVA")
                            row("PRICE_JED") = GetValue(_dt.Rows(i), "PRICE_NABAVA")
                            row("RABAT") = GetValue(_dt.Rows(i), "STAVKA_DISCOUNT")

                            Dim ART_IS_ROBA As Boolean = GetValue(_dt.Rows(i), "ART_IS_ROBA")
                            row("ART_IS_ROBA") = ART_IS_ROBA

                            Dim ART_IS_MATERIJAL As Boolean = GetValue(_dt.Rows(i), "ART_IS_MATERIJAL")
                            row("ART_IS_MATERIJAL") = ART_IS_MATERIJAL

                            Dim ART_IS_USLUGA As Boolean = GetValue(_dt.Rows(i), "ART_IS_USLUGA")
                            row("ART_IS_USLUGA") = ART_IS_USLUGA

                            Dim ART_IS_KOMISIJA As Boolean = GetValue(_dt.Rows(i), "ART_IS_KOMISIJA")
                            row("ART_IS_KOMISIJA") = ART_IS_KOMISIJA

                            row("ART_PP_PERCENTAGE") = GetValue(_dt.Rows(i), "ART_PP_PERCENTAGE")


                            row("TAX_VALUE") = GetValue(_dt.Rows(i), "TAX_VALUE")
                            row("TAX_PNP_VALUE") = GetValue(_dt.Rows(i), "TAX_PNP_VALUE")

                            Dim TAX_IS_PP_MARZA As Boolean = GetValue(_dt.Rows(i), "TAX_IS_PP_MARZA")
                            row("TAX_IS_PP_MARZA") = TAX_IS_PP_MARZA

                            row("PN") = GetValue(_dt.Rows(i), "ART_POVRATNA_NAKNADA")
                            ' AKCIJE always gets the literal text "AKCIJE", not a value from the
                            ' source row.
                            row("AKCIJE") = "AKCIJE"
                        Else

                            'NAZIV SIFRA MJERA KOLICINA OPIS VPC STOPA_PDV IZNOS_PDV  MPC DISCOUNT NAB_CIJENA GRUPA
                            ART_SIFRA = GetStringValue(_dt.Rows(i), "SIFRA")
                            ' In this layout the code, name, purchase price and quantity come from
                            ' SIFRA, NAZIV, NAB_CIJENA and KOLICINA.
                            ART_NAZIV = GetStringValue(_dt.Rows(i), "NAZIV")
                            Dim PRICE_NABAVA As Double = GetValue(_dt.Rows(i), "NAB_CIJENA")
                            Dim COUNT As Double = GetValue(_dt.Rows(i), "KOLICINA")


                            row("ART_NAZIV") = ART_NAZIV
                            row("ART_SIFRA") = ART_SIFRA

                            Dim STAVKA_OPIS As String = GetStringValue(_dt.Rows(i), "OPIS")
                            STAVKA_OPIS = STAVKA_OPIS.Replace("*!*", vbCrLf)
                            row("STAVKA_OPIS") = STAVKA_OPIS
                            row("ART_SIFRA_DOBAVLJACA") = GetStringValue(_dt.Rows(i), "OZNAKA_DOBAVLJACA")

                            row("ART_GRUPA") = GetStringValue(_dt.Rows(i), "GRUPA")
                            row("ART_BAR_KOD") = GetStringValue(_dt.Rows(i), "BARKOD")
                            row("JED_MJERE") = GetStringValue(_dt.Rows(i), "MJERA")

                            ' One dValue variable is reused for each numeric column, and each
                            ' value is written to the row right after it is read.
                            Dim dValue As Double = GetValue(_dt.Rows(i), "KOLICINA")
                            row("QUANTITY") = dValue

                            dValue = GetValue(_dt.Rows(i), "VPC")
                            row("ART_VPC") = dValue

                            dValue = GetValue(_dt.Rows(i), "MPC")
                            row("ART_MPC") = dValue

                            dValue = GetValue(_dt.Rows(i), "NAB_CIJENA")


                            row("PRICE") = dValue
                            row("PRICE_JED") = dValue
                            dValue = GetValue(_dt.Rows(i), "DISCOUNT")
                            row("RABAT") = dValue

                            Dim ART_IS_ROBA As Boolean = GetValue(_dt.Rows(i), "ART_IS_ROBA")
                            row("ART_IS_ROBA") = ART_IS_ROBA

                            Dim ART_IS_MATERIJAL As Boolean = GetValue(_dt.Rows(i), "ART_IS_MATERIJAL")
                            row("ART_IS_MATERIJAL") = ART_IS_MATERIJAL

                            Dim ART_IS_USLUGA As Boolean = GetValue(_dt.Rows(i), "ART_IS_USLUGA")
                            row("ART_IS_USLUGA") = ART_IS_USLUGA

                            Dim ART_IS_KOMISIJA As Boolean = GetValue(_dt.Rows(i), "ART_IS_KOMISIJA")
                            row("ART_IS_KOMISIJA") = ART_IS_KOMISIJA

                            dValue = GetValue(_dt.Rows(i), "ART_PP_PERCENTAGE")
                            row("ART_PP_PERCENTAGE") = dValue


                            dValue = GetValue(_dt.Rows(i), "PDV")
                            row("TAX_VALUE") = dValue
                            dValue = GetValue(_dt.Rows(i), "PNP")
                            row("TAX_PNP_VALUE") = dValue

                            Dim TAX_IS_PP_MARZA As Boolean = GetValue(_dt.Rows(i), "TAX_IS_PP_MARZA")
                            row("TAX_IS_PP_MARZA") = TAX_IS_PP_MARZA


                            dValue = GetValue(_dt.Rows(i), "POVRATNA_NAKNADA")
                            row("PN") = dValue
                            row("AKCIJE") = "AKCIJE"
                        End If

                        ' The article is looked up by code alone, and only the first returned row
                        ' is compared. Without a hit the row keeps an empty ART_ID and cannot be
                        ' added later.
                        Dim dt = dr.FIN_ARTIKLI_GetBySifra(ART_SIFRA)
                        If dt.Rows.Count > 0 Then
                            Dim TEMP_ART_NAZIV As String = GetValue(dt.Rows(0), "ART_NAZIV")
                            ' The comparison ignores case, so "Kabel 3x1.5" and "KABEL 3X1.5" link
                            ' without a question. Any other difference, even spacing, goes to the
                            ' prompt.
                            If TEMP_ART_NAZIV.ToUpper.Equals(ART_NAZIV.ToUpper) Then
                                ART_ID = GetValue(dt.Rows(0), "ART_ID")
                                TEMP_ART_NAZIV = GetValue(dt.Rows(0), "ART_NAZIV")
                                row("ART_ID") = ART_ID
                                row("ART_NAZIV_TELRAVO") = TEMP_ART_NAZIV

                            Else

                                'DODATNA KONTROLA
                                'AKO NAZIV NIJE ISTI I AKO POSTOJI SAMO JEDAN SLOG, POITA SE ŠTO JE U PITANJU
                                Dim MsgText As String = "Artikal ima istu šifru: '" & ART_SIFRA & "' ali različit naziv. Da li je artikal '" & vbCrLf _
                      & ART_NAZIV & "' istovjetan artiklu iz uvoza '" & vbCrLf _
                      & TEMP_ART_NAZIV & "'?"

                                ' This prompt is modal and appears inside the loop, once per
                                ' mismatched row. Yes links the row to the found article; No
                                ' leaves ART_ID empty.
                                If System.Windows.Forms.MessageBox.Show(MsgText, "UPIT", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                                    ART_ID = GetValue(dt.Rows(0), "ART_ID")
                                    TEMP_ART_NAZIV = GetValue(dt.Rows(0), "ART_NAZIV")
                                    row("ART_ID") = ART_ID
                                    row("ART_NAZIV_TELRAVO") = TEMP_ART_NAZIV
                                End If
                            End If
                        End If


                    Catch ex As Exception

                    End Try
                Next

                ' The match table is shown in a modal item grid dialog built with the fixed
                ' arguments below.
                If _dt.Rows.Count > 0 Then
                    Dim FRM As New frm_ITEM_GRID(41, dtToMatch, False, False, Nothing, False, True, False, False)
                    ' Only OK adds items. Whatever else the dialog returns skips straight to
                    ' disposal and the recalculation below.
                    If FRM.ShowDialog = Windows.Forms.DialogResult.OK Then

                        ' The rows are read back from the dialog's M_DT, not from dtToMatch, so
                        ' edits made in the dialog to quantity, description, discount or price are
                        ' what get used.
                        For i As Integer = 0 To FRM.M_DT.Rows.Count - 1
                            Dim ART_ID As Integer = GetValue(FRM.M_DT.Rows(i), "ART_ID")
                            Dim STAVKA_OPIS As String = GetStringValue(FRM.M_DT.Rows(i), "STAVKA_OPIS")
                            Dim COUNT As Double = GetValue(FRM.M_DT.Rows(i), "QUANTITY")
                            Dim ART_RABAT As Double = GetValue(FRM.M_DT.Rows(i), "RABAT")
                            Dim ART_PRICE As Double = GetValue(FRM.M_DT.Rows(i), "ART_VPC")

                            ' Without the Prodaja registration every item is added with price 0,
                            ' while the discount is still passed.
                            If Not G_LicenceStruct.IS_Prodaja_Registered Then ART_PRICE = 0
                            ' Math.Abs turns a quantity of -2 into 2. Rows whose ART_ID is not
                            ' above 0, meaning unmatched or declined rows, are skipped.
                            If ART_ID > 0 Then AddArticleToGrid(ART_ID, Math.Abs(COUNT), STAVKA_OPIS, ART_PRICE, ART_RABAT)
                        Next
                    End If
                    ' The dialog is disposed after it closes, whatever result it returned.
                    FRM.Dispose()
                End If

                ' Recalculate runs even when the dialog was cancelled, after the note text and any
                ' company or contact changes.
                Recalculate()

                ' This call uses m_Offer.COMPANY_ID, which the import above may just have
                ' replaced, so it must stay after the company block and after items are added.
                SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Offer.COMPANY_ID, 0)
                ' UpdateData commits any pending edits in grdStavke to its bound data.
                grdStavke.UpdateData()
            End If
        Catch ex As Exception
            ' Only the message text is shown; the exception is not logged or rethrown.
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try

    End Sub

#End Region


End Class
