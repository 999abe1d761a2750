' Fills the bill form's item grid from another source: a reservation, a membership card, a
' delivery note, or a table of not-yet-billed lines. Each loader empties m_dtDataSource and resets
' the PDV and total labels. The three item loaders then build one grid row per source line:
' article data is looked up through FIN_Artical, and PRICE_RABAT and TOTAL are derived from price,
' discount and quantity. The delivery-note and not-billed loaders can replace discount or price
' from the company price list in m_dt_CompanyCjenik, and can put warehouse-document labels in
' front of the description. Each item loader ends with Recalculate_Bill and then
' grdStavke.UpdateData; the membership-card loader adds no rows.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global


Partial Public Class frm_FIN_Bill_VP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds bill lines from a reservation's DT_ARTIKLI rows, keeping the reservation's own price,
    ''' discount and quantity. No company price-list override is applied here, and unlike the other
    ''' two item loaders the RABAT column is left editable.
    ''' </summary>
    Public Sub LoadRezervacijaArticles(oRezervacija As REZ_ResoutceRezervacija)
        Try
            ClearControls()
            SetMode(3, Nothing)
            m_dtDataSource.Rows.Clear()
            m_Bill.COMPANY_ID = oRezervacija.COMPANY_ID
            m_Bill.CONTACT_ID = oRezervacija.CONTACT_ID
            m_Bill.REZERVACIJA_ID = oRezervacija.ID
            m_Bill.REZERVACIJA = oRezervacija.ID.ToString
            'Prvo postavim rabat firme
            mod_Functions.SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Bill.COMPANY_ID, m_COMPANY_ODGODA)
            ' With a company payment delay, the due date is the delivery date currently in the
            ' control plus that many days (delivered on the 1st with a delay of 30 gives the
            ' 31st); the document and delivery dates are not touched in this branch.
            If m_Bill.COMPANY_ID > 0 And m_COMPANY_ODGODA > 0 Then
                Dim dtDateValutaLocal As Date = dtDateDelivered.Value
                dtDateValutaLocal = dtDateValutaLocal.AddDays(m_COMPANY_ODGODA)
                dtDateValuta.Value = dtDateValutaLocal
            Else
                ' Without a company or delay, all three dates start from today and the due date
                ' uses the global FIN_BILL_VALUTA day count, so a setting of 15 gives today plus
                ' 15 days.
                dtDateDocument.Value = Now
                dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
                dtDateDelivered.Value = Now
            End If
            'Ako je postavka setovano da kopira u opis podatke 
            If (G_Postavke_LOCAL.REZ_COPY_DATE_TO_DESC) Then
                ' Replaces the description text with the reservation data rather than appending to
                ' it.
                txtDescription.Text = oRezervacija.GetReservationData()
            End If


            lblCompany.Text = oRezervacija.COMPANY
            lblContact.Text = oRezervacija.CONTACT
            lblServisniNalog.Text = m_Bill.SERVICE_NALOG_LABEL
            lblPDV.Text = 0
            lblTotal.Text = 0
            ' Each pass can fail on its own; the outer Try only covers the steps before and after
            ' the loop.
            For ii As Integer = 0 To oRezervacija.DT_ARTIKLI.Rows.Count - 1
                Try
                    ' The row is added only after its columns are filled. A failure in this row adds
                    ' nothing to the grid, shows the message and goes on with the next row.
                    Dim oRow = m_dtDataSource.NewRow

                    oRow("ID") = 0
                    oRow("NAZIV") = oRezervacija.DT_ARTIKLI.Rows(ii)("ART_NAZIV")
                    oRow("OPIS") = oRezervacija.DT_ARTIKLI.Rows(ii)("RA_ART_OPIS")
                    oRow("ARTIKAL_ID") = oRezervacija.DT_ARTIKLI.Rows(ii)("RA_ART_ID")
                    oRow("CODE") = oRezervacija.DT_ARTIKLI.Rows(ii)("ART_SIFRA")
                    oRow("QUANTITY") = oRezervacija.DT_ARTIKLI.Rows(ii)("RA_COUNT")
                    oRow("RABAT") = oRezervacija.DT_ARTIKLI.Rows(ii)("RA_DISCOUNT")
                    oRow("JED_MJERE") = oRezervacija.DT_ARTIKLI.Rows(ii)("RA_MJERA")
                    oRow("PRICE") = mod_Global.GetValue(oRezervacija.DT_ARTIKLI.Rows(ii), "RA_PRICE")

                    ' The article is read from its ID to get the PP, margin-tax, return-fee and
                    ' tax data, so these fields follow the article record and not the reservation
                    ' line.
                    Dim ARTIKAL_ID As Integer = oRezervacija.DT_ARTIKLI.Rows(ii)("RA_ART_ID")
                    Dim oArtikal As New FIN_Artical(ARTIKAL_ID)
                    ' HAVE_PP is written only for a positive PP amount; otherwise the row keeps
                    ' the column's default.
                    If (oArtikal.PP_IZNOS > 0) Then
                        oRow("HAVE_PP") = True
                    End If

                    ' Under margin taxation the purchase price is stored with the flag; otherwise
                    ' both columns are set explicitly to 0 and False, so every row carries a value
                    ' for them.
                    If (oArtikal.TAX_IS_PP_MARZA) Then
                        oRow("PP_MARZA_NABAVNA_CIJENA") = oArtikal.PRICE_NABAVA
                        oRow("HAVE_PP_MARZA") = True
                    Else
                        oRow("PP_MARZA_NABAVNA_CIJENA") = 0
                        oRow("HAVE_PP_MARZA") = False
                    End If

                    oRow("ART_PN") = oArtikal.POVRATNA_NAKNADA
                    oRow("PDV") = oArtikal.TAX_value
                    oRow("PDV_ID") = oArtikal.TAXES_ID


                    ' Net unit price is price less discount percent, not rounded: 9.99 at 15 gives
                    ' 8.4915. The total for 3 units, 25.4745, is then rounded to two places by
                    ' RoundDecimal at the next line.
                    oRow("PRICE_RABAT") = GetValue(oRezervacija.DT_ARTIKLI.Rows(ii), "RA_PRICE") - ((GetValue(oRezervacija.DT_ARTIKLI.Rows(ii), "RA_PRICE") * GetValue(oRezervacija.DT_ARTIKLI.Rows(ii), "RA_DISCOUNT")) / 100)
                    oRow("TOTAL") = RoundDecimal(oRow("PRICE_RABAT") * GetValue(oRezervacija.DT_ARTIKLI.Rows(ii), "RA_COUNT"), 2)
                    oRow("DESCRIPTION_ADDITIONAL") = GetValue(oRezervacija.DT_ARTIKLI.Rows(ii), "RA_ART_OPIS2")
                    oRow("DELETED") = False
                    oRow("DELETE") = "BRIŠI"
                    m_dtDataSource.Rows.Add(oRow)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next
            ' Advance payments are fetched from the four link IDs held in m_Bill and stored before
            ' Recalculate_Bill runs; only REZERVACIJA_ID was set by this method, the other IDs
            ' keep whatever m_Bill already holds.
            m_Bill.dtAVANSI = GetUnfacturedAvansi(m_Bill.SO_ID, m_Bill.OFFER_ID, m_Bill.REZERVACIJA_ID, m_Bill.SERVICE_NALOG_ID)
            Recalculate_Bill()
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares an empty bill for a membership card holder: it sets contact, card ID and
    ''' identification and today's dates, adds no grid rows, sets no company and does not call
    ''' Recalculate_Bill.
    ''' </summary>
    Public Sub LoadClanskaIskaznica(oClanskIskaznica As MEM_MembershipCard)
        Try
            ClearControls()
            SetMode(3, Nothing)
            m_dtDataSource.Rows.Clear()
            dtDateDocument.Value = Now
            dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
            dtDateDelivered.Value = Now

            m_Bill.CONTACT_ID = oClanskIskaznica.CONTACT_ID
            m_Bill.MEM_ID = oClanskIskaznica.ID
            m_Bill.MEM_IDENTIFICATION = oClanskIskaznica.IDENTIFICATION

            lblContact.Text = oClanskIskaznica.ContactName
            lblPDV.Text = 0
            lblTotal.Text = 0
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds bill lines from a delivery note's dtStavke. It starts by clearing only the grid rows
    ''' and labels; it calls neither ClearControls nor SetMode, unlike the reservation loader.
    ''' </summary>
    Public Sub LoadOtpremnicaArticles(oOTP As RM_Document)
        Try
            m_dtDataSource.Rows.Clear()
            lblPDV.Text = 0
            lblTotal.Text = 0
            m_Bill.OTPREMNICA_ID = oOTP.DOC_ZAGLAVLJE_ID
            lblOtpremnica.Text = oOTP.DOC_ZAGLAVLJE_LABEL
            m_Bill.COMPANY_ID = oOTP.COMPANY_ID
            m_Bill.CONTACT_ID = oOTP.CONTACT_ID
            lblCompany.Text = oOTP.COMPANY_NAME
            lblContact.Text = oOTP.CONTACT_NAME
            ' The discount column is locked in the grid, so discounts come from the delivery note
            ' or the price-list logic below.
            grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            'Prvo postavim rabat firme
            dtDateDelivered.Value = oOTP.DATE_DOCUMENT
            mod_Functions.SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Bill.COMPANY_ID, m_COMPANY_ODGODA)

            ' The Else branch resets the document and value dates from today and keeps the delivery-note date set just above.
            If m_Bill.COMPANY_ID > 0 And m_COMPANY_ODGODA > 0 Then
                Dim dtDateValutaLocal As Date = dtDateDelivered.Value
                dtDateValutaLocal = dtDateValutaLocal.AddDays(m_COMPANY_ODGODA)
                dtDateValuta.Value = dtDateValutaLocal
            Else
                dtDateDocument.Value = Now
                dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
                dtDateDelivered.Value = oOTP.DATE_DOCUMENT
            End If

            ' Quantity, discount and unit price start from the delivery-note line and may be
            ' replaced by the price-list rules before the row is built.
            For ii As Integer = 0 To oOTP.dtStavke.Rows.Count - 1
                Try
                    Dim ART_ID As Integer = mod_Global.GetValue(oOTP.dtStavke.Rows(ii), "SDS_ART_ID")
                    Dim ODSTUPANJE As Double = mod_Global.GetValue(oOTP.dtStavke.Rows(ii), "SDS_COUNT")
                    Dim DISCOUNT As Double = mod_Global.GetValue(oOTP.dtStavke.Rows(ii), "SDS_DISCOUNT")
                    Dim PRICE_VPC As Double = mod_Global.GetValue(oOTP.dtStavke.Rows(ii), "SDS_PRICE_JED_PRODAJNI")

                    ' Lines with zero quantity are skipped before the article lookup, so they add
                    ' no row and cost no lookup.
                    If ODSTUPANJE = 0 Then Continue For
                    Dim oAtikal As New FIN_Artical(ART_ID)
                    ' Price-list override, only when FIN_AUTO_RABAT_OTPREMNICE_FACTURE is on. With
                    ' company price-list rows, the item's TYPE_ID chooses the rule: 1 or 3 take
                    ' its discount, 2 takes its price when positive, 0 takes the company rabat if
                    ' FIN_AUTO_RABAT is on, any other type keeps the note's values.
                    If G_Postavke_DB.FIN_AUTO_RABAT_OTPREMNICE_FACTURE Then
                        If m_dt_CompanyCjenik IsNot Nothing AndAlso m_dt_CompanyCjenik.Rows.Count > 0 Then
                            Dim oCompanyArticalData As FIN_CjenikItem = mod_Functions.GetCompanyArticalData(oAtikal.ArticleID, m_dt_CompanyCjenik, oAtikal.GROUP_ID)
                            If oCompanyArticalData.TYPE_ID = 1 Or oCompanyArticalData.TYPE_ID = 3 Then
                                DISCOUNT = oCompanyArticalData.DISCOUNT

                            ElseIf oCompanyArticalData.TYPE_ID = 2 And oCompanyArticalData.PRICE > 0 Then
                                PRICE_VPC = oCompanyArticalData.PRICE
                            ElseIf oCompanyArticalData.TYPE_ID = 0 Then
                                If G_Postavke_DB.FIN_AUTO_RABAT Then
                                    DISCOUNT = m_COMPANY_RABAT
                                End If
                            End If
                        Else
                            ' With no price-list rows, the note's discount is always replaced: by
                            ' the company rabat under FIN_AUTO_RABAT, otherwise by zero.
                            If G_Postavke_DB.FIN_AUTO_RABAT Then
                                DISCOUNT = m_COMPANY_RABAT
                            Else
                                DISCOUNT = 0
                            End If
                        End If
                    End If


                    Dim oRow = m_dtDataSource.NewRow
                    If (oAtikal.PP_IZNOS > 0) Then
                        oRow("HAVE_PP") = True
                    End If
                    oRow("NAZIV") = oAtikal.NAZIV
                    ' The description column gets the article name here, whereas the not-billed
                    ' loader falls back to the name only when the article description is blank.
                    oRow("OPIS") = oAtikal.NAZIV
                    oRow("ARTIKAL_ID") = oAtikal.ArticleID
                    oRow("CODE") = oAtikal.SIFRA
                    oRow("ART_BAR_KOD") = oAtikal.BAR_KOD
                    oRow("QUANTITY") = ODSTUPANJE
                    oRow("RABAT") = DISCOUNT
                    oRow("JED_MJERE") = oAtikal.MJERA

                    oRow("PRICE") = PRICE_VPC
                    ' Uses the row's PRICE and RABAT, which already hold any price-list override,
                    ' so the net price and total match what the grid shows.
                    oRow("PRICE_RABAT") = oRow("PRICE") - ((oRow("PRICE") * oRow("RABAT")) / 100)
                    oRow("TOTAL") = RoundDecimal(oRow("PRICE_RABAT") * oRow("QUANTITY"), 2)
                    If (oAtikal.TAX_IS_PP_MARZA) Then
                        oRow("PP_MARZA_NABAVNA_CIJENA") = oAtikal.PRICE_NABAVA
                        oRow("HAVE_PP_MARZA") = True
                    Else
                        oRow("PP_MARZA_NABAVNA_CIJENA") = 0
                        oRow("HAVE_PP_MARZA") = False
                    End If

                    oRow("DELETED") = False
                    oRow("DELETE") = "BRIŠI"


                    oRow("ART_PN") = oAtikal.POVRATNA_NAKNADA
                    oRow("PDV") = oAtikal.TAX_value
                    oRow("PDV_ID") = oAtikal.TAXES_ID

                    oRow("DELETED") = False
                    oRow("DELETE") = "BRIŠI"
                    m_dtDataSource.Rows.Add(oRow)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            ' Builds a note from the delivery note itself, either label and date only, or label,
            ' date and its description when the DESC setting is on.
            If G_Postavke_LOCAL.FIN_SO_SHOW_SKLAD_DOC_IN_BILL Or G_Postavke_LOCAL.FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL Then
                Try
                    Dim sNapomena As String = ""

                    If G_Postavke_LOCAL.FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL Then
                        Dim datum As Date
                        Dim desc As String

                        datum = oOTP.DATE_DOCUMENT
                        desc = oOTP.DESCRIPTION

                        ' Produces text such as the document label followed by " datum: " and the
                        ' date; a non-empty description is added on its own line after "Napomena:
                        ' ".
                        sNapomena &= oOTP.DOC_ZAGLAVLJE_LABEL & " datum: " & DateToString(datum, False)
                        If (desc <> "") Then
                            sNapomena &= vbNewLine & "Napomena: " & desc
                        End If

                        sNapomena &= vbNewLine

                    Else
                        Dim datum As Date

                        datum = oOTP.DATE_DOCUMENT
                        sNapomena &= oOTP.DOC_ZAGLAVLJE_LABEL & " datum: " & DateToString(datum, False)
                    End If


                    ' Trim drops the trailing newline left by the description branch.
                    sNapomena = sNapomena.Trim
                    If (sNapomena.EndsWith(",")) Then
                        sNapomena = sNapomena.Substring(0, sNapomena.Length - 1)
                    End If

                    If (sNapomena <> "") Then
                        ' The note goes in front of the existing description, which stays below it
                        ' on a new line. Any exception in this block leaves the description
                        ' unchanged and shows no message.
                        txtDescription.Text = sNapomena & vbNewLine & txtDescription.Text
                    End If
                Catch ex As Exception
                End Try
            End If


            Recalculate_Bill()
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds bill lines from a caller-supplied table with ART_ID, ODSTUPANJE, DISCOUNT and
    ''' PRICE_VPC columns. It sets no company, contact or dates, and it does not call
    ''' SetCompany_AutoRabat_PosebniCjenik, so the price-list rules below use the m_dt_CompanyCjenik
    ''' and m_COMPANY_RABAT values the form already holds.
    ''' </summary>
    Public Sub LoadNotFacturedArticles(oDT As DataTable)
        Try
            m_dtDataSource.Rows.Clear()
            lblPDV.Text = 0
            lblTotal.Text = 0
            grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled

            For ii As Integer = 0 To oDT.Rows.Count - 1
                Try
                    Dim ART_ID As Integer = mod_Global.GetValue(oDT.Rows(ii), "ART_ID")
                    Dim ODSTUPANJE As Double = mod_Global.GetValue(oDT.Rows(ii), "ODSTUPANJE")
                    Dim DISCOUNT As Double = mod_Global.GetValue(oDT.Rows(ii), "DISCOUNT")
                    Dim PRICE_VPC As Double = mod_Global.GetValue(oDT.Rows(ii), "PRICE_VPC")


                    ' Rows with zero ODSTUPANJE are skipped and never reach the grid.
                    If ODSTUPANJE = 0 Then Continue For
                    ' The article is loaded before the row is added, so a failing article lookup
                    ' adds no row to the grid.
                    Dim oAtikal As New FIN_Artical(ART_ID)
                    Dim oRow = m_dtDataSource.NewRow()
                    If (oAtikal.PP_IZNOS > 0) Then
                        oRow("HAVE_PP") = True
                    End If
                    oRow("NAZIV") = oAtikal.NAZIV
                    ' An article description made only of spaces counts as empty, and the name is
                    ' used instead.
                    If (oAtikal.OPIS.Trim = "") Then
                        oRow("OPIS") = oAtikal.NAZIV
                    Else
                        oRow("OPIS") = oAtikal.OPIS
                    End If

                    oRow("ARTIKAL_ID") = oAtikal.ArticleID
                    oRow("CODE") = oAtikal.SIFRA
                    oRow("ART_BAR_KOD") = oAtikal.BAR_KOD
                    oRow("QUANTITY") = ODSTUPANJE

                    oRow("RABAT") = DISCOUNT
                    oRow("JED_MJERE") = oAtikal.MJERA
                    oRow("PRICE") = PRICE_VPC
                    ' Same TYPE_ID rules as in the delivery-note loader, but written straight into
                    ' the row after the defaults from the source table have been stored.
                    If G_Postavke_DB.FIN_AUTO_RABAT_OTPREMNICE_FACTURE Then
                        If m_dt_CompanyCjenik IsNot Nothing AndAlso m_dt_CompanyCjenik.Rows.Count > 0 Then
                            Dim oCompanyArticalData As FIN_CjenikItem = mod_Functions.GetCompanyArticalData(oAtikal.ArticleID, m_dt_CompanyCjenik, oAtikal.GROUP_ID)
                            If oCompanyArticalData.TYPE_ID = 1 Or oCompanyArticalData.TYPE_ID = 3 Then
                                oRow("RABAT") = oCompanyArticalData.DISCOUNT

                            ElseIf oCompanyArticalData.TYPE_ID = 2 And oCompanyArticalData.PRICE > 0 Then
                                oRow("PRICE") = oCompanyArticalData.PRICE
                            ElseIf oCompanyArticalData.TYPE_ID = 0 Then
                                If G_Postavke_DB.FIN_AUTO_RABAT Then
                                    oRow("RABAT") = m_COMPANY_RABAT
                                End If
                            End If
                        Else
                            If G_Postavke_DB.FIN_AUTO_RABAT Then
                                oRow("RABAT") = m_COMPANY_RABAT
                            Else
                                oRow("RABAT") = 0
                            End If
                        End If
                    End If

                    ' Computed only after the override, so a type 2 price of 50 with a kept
                    ' discount of 10 gives 45.
                    oRow("PRICE_RABAT") = oRow("PRICE") - ((oRow("PRICE") * oRow("RABAT")) / 100)
                    oRow("TOTAL") = RoundDecimal(oRow("PRICE_RABAT") * oRow("QUANTITY"), 2)
                    If (oAtikal.TAX_IS_PP_MARZA) Then
                        oRow("PP_MARZA_NABAVNA_CIJENA") = oAtikal.PRICE_NABAVA
                        oRow("HAVE_PP_MARZA") = True
                    Else
                        oRow("PP_MARZA_NABAVNA_CIJENA") = 0
                        oRow("HAVE_PP_MARZA") = False
                    End If

                    oRow("DELETED") = False
                    oRow("DELETE") = "BRIŠI"


                    oRow("ART_PN") = oAtikal.POVRATNA_NAKNADA
                    oRow("PDV") = oAtikal.TAX_value
                    oRow("PDV_ID") = oAtikal.TAXES_ID

                    oRow("DELETED") = False
                    oRow("DELETE") = "BRIŠI"
                    m_dtDataSource.Rows.Add(oRow)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            ' Warehouse-document notes are added only when m_Bill.SO_ID is positive. That ID comes
            ' from the form's existing bill, because this method never sets it.
            If (G_Postavke_LOCAL.FIN_SO_SHOW_SKLAD_DOC_IN_BILL Or G_Postavke_LOCAL.FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL) And m_Bill.SO_ID > 0 Then
                Try
                    Dim oFilter As New BASE_FILTER
                    oFilter.SO_ID = m_Bill.SO_ID
                    Dim _DAL_DB_SKL_DOC As New DAL_DB_SKL_DOC(G_ConString)
                    ' Every warehouse document linked to the sales order is read, and each one
                    ' adds one entry to the note.
                    Dim dt As DataTable = _DAL_DB_SKL_DOC.RM_SkladDoc_GetBy_SO_ID(oFilter)
                    Dim sNapomena As String = ""

                    If G_Postavke_LOCAL.FIN_SO_SHOW_SKLAD_DOC_DESC_IN_BILL Then
                        For ii As Integer = 0 To dt.Rows.Count - 1
                            Dim datum As Date
                            Dim desc As String

                            datum = mod_Global.GetValue(dt.Rows(ii), "SDZ_DATE_DOCUMENT")
                            desc = mod_Global.GetStringValue(dt.Rows(ii), "SDZ_DESCRIPTION")

                            sNapomena &= mod_Global.GetStringValue(dt.Rows(ii), "SDZ_LABEL") & " datum: " & DateToString(datum, False)
                            If (desc <> "") Then
                                sNapomena &= vbNewLine & "Napomena: " & desc
                            End If

                            sNapomena &= vbNewLine
                        Next
                    Else
                        For ii As Integer = 0 To dt.Rows.Count - 1
                            Dim datum As Date

                            datum = mod_Global.GetValue(dt.Rows(ii), "SDZ_DATE_DOCUMENT")
                            ' Each entry ends with ", ", so two documents give "A datum: d1, B
                            ' datum: d2, "; Trim and the comma check below reduce this to "A
                            ' datum: d1, B datum: d2".
                            sNapomena &= mod_Global.GetStringValue(dt.Rows(ii), "SDZ_LABEL") & " datum: " & DateToString(datum, False) & ", "

                        Next
                    End If


                    ' In the description branch each entry ends with a newline, which Trim removes
                    ' only after the last entry.
                    sNapomena = sNapomena.Trim
                    If (sNapomena.EndsWith(",")) Then
                        sNapomena = sNapomena.Substring(0, sNapomena.Length - 1)
                    End If

                    If (sNapomena <> "") Then
                        txtDescription.Text = sNapomena & vbNewLine & txtDescription.Text
                    End If
                Catch ex As Exception
                End Try
            End If

            ' Advance payments are looked up from m_Bill's existing link IDs, since this method
            ' changes none of them, and are stored before the totals are recalculated.
            m_Bill.dtAVANSI = GetUnfacturedAvansi(m_Bill.SO_ID, m_Bill.OFFER_ID, m_Bill.REZERVACIJA_ID, m_Bill.SERVICE_NALOG_ID)
            Recalculate_Bill()
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
