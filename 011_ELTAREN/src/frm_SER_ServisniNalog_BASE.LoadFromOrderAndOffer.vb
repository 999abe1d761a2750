' Fills a service-order form from a seller order or an offer, builds the drop-down lists for its
' item grid, and copies the form back into m_Nalog. LoadSO and LoadOfferArticles both reset the
' form and put it in mode 3. They copy the customer and document links to m_Nalog and turn each
' source line into a row of m_dtDataSource, with prices with and without tax worked out from
' m_SKLADISTE_TIP and the article's service flag. LoadProductsValueList calls CreateValueList,
' which fills the shared G_Articles and G_TaxGroups tables only when they are empty, then attaches
' the lists to the NAZIV and CODE columns of grdStavke. SetData relies on the mode the loaders
' set: in mode 3 it records who created the order, optionally after asking for a user code, then
' copies the fields and items and calls Recalculate_DOC.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports System.Windows.Forms
Imports System.IO.Ports
Imports Microsoft.Reporting.WinForms
Imports System.Web.Script.Serialization
Imports Infragistics.Win.UltraWinTree
Imports System.Linq
Imports System.ComponentModel.Component
Imports DRATATO
Partial Public Class frm_SER_ServisniNalog_BASE
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Replaces the form contents with one seller order: earlier grid rows are dropped, the receipt
    ''' date becomes the current time, and the order, its offer and its customer are linked through
    ''' m_Nalog. An error outside the per-line loop ends the load with a message, so lines already
    ''' added stay in the grid.
    ''' </summary>
    Public Sub LoadSO(oSO As FIN_SellerOrder)
        Try
            ClearControls()

            ' Mode 3 is the value SetData checks before it records who created the order, so a
            ' form loaded here asks for or stamps the creating user on save.
            SetMode(3)
            m_dtDataSource.Rows.Clear()

            dtDatePrijem.Value = Now
            m_Nalog.COMPANY_ID = oSO.COMPANY_ID
            m_Nalog.CONTACT_ID = oSO.CONTACT_ID

            m_Nalog.OFFER_ID = oSO.OFFER_ID
            m_Nalog.OFFER_LABEL = oSO.OFFER_LABEL

            m_Nalog.SO_ID = oSO.ID
            m_Nalog.SO_LABEL = oSO.SO_LABELA

            lblCompany.Text = oSO.COMPANY_NAME
            lblContact.Text = oSO.CONTACT_NAME

            ' No bill is tied to an order loaded this way, so the bill label is blanked, while the
            ' offer label shows the offer the seller order came from.
            lblBill.Text = ""
            lblPonuda.Text = oSO.OFFER_LABEL

            ' The order's description replaces the note only when the local setting allows it;
            ' otherwise txtNapomena keeps whatever it held.
            If G_Postavke_LOCAL.SER_TRANSFER_DESC_TO_FROM_OFFER Then
                txtNapomena.Text = oSO.DESCRIPTION
            End If


            For i = 0 To oSO.dtArticals.Rows.Count - 1
                ' Each item has its own Try, so one bad line shows a message and the loop goes on.
                ' A line that fails midway has its partly filled row taken out of the table again.
                Dim row As DataRow = Nothing
                Try

                    ' The row is added before its columns are set, which is why the Catch below
                    ' has to remove it when any column fails.
                    row = m_dtDataSource.Rows.Add()
                    row("ID") = 0
                    row("NAZIV") = oSO.dtArticals.Rows(i)("ART_NAZIV")
                    row("OPIS") = oSO.dtArticals.Rows(i)("SOA_ART_OPIS")
                    row("ARTIKAL_ID") = oSO.dtArticals.Rows(i)("SOA_ART_ID")
                    row("CODE") = oSO.dtArticals.Rows(i)("ART_SIFRA")
                    row("QUANTITY") = oSO.dtArticals.Rows(i)("SOA_COUNT")
                    row("RABAT") = oSO.dtArticals.Rows(i)("SOA_DISCOUNT")
                    row("JED_MJERE") = oSO.dtArticals.Rows(i)("SOA_MJERA")

                    row("DESCRIPTION_ADDITIONAL") = GetValue(oSO.dtArticals.Rows(i), "SOA_ART_OPIS2")
                    row("DELETED") = False
                    row("DELETE") = "BRIŠI"

                    ' The integer conversion throws for an empty or non-numeric id, which lands in
                    ' the per-line Catch and drops the row.
                    Dim ART_ID As Integer = oSO.dtArticals.Rows(i)("SOA_ART_ID")

                    ' The article record supplies the tax rate and tax id, which the order line
                    ' does not carry, and every price formula below treats PDV as a percentage.
                    Dim oart As New FIN_Artical(ART_ID)
                    row("PDV") = oart.TAX_value
                    row("PDV_ID") = oart.TAXES_ID

                    ' With m_SKLADISTE_TIP 2, services keep the order's price, and the branch
                    ' fills PRICE, MPC, MPC_RABAT and TOTAL_MPC. Example with price 100, PDV 25,
                    ' RABAT 10 and quantity 2: MPC 125, MPC_RABAT 112.5, TOTAL_MPC 225.
                    If m_SKLADISTE_TIP = 2 Then
                        If oart.IS_USLUGA Then
                            row("PRICE") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE")
                            row("MPC") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE") * (1 + row("PDV") / 100)
                            row("MPC_RABAT") = row("PRICE") * (1 + row("PDV") / 100) * (1 - row("RABAT") / 100)
                            row("TOTAL_MPC") = RoundDecimal(row("QUANTITY") * row("MPC_RABAT"), 2)
                        Else
                            ' Goods in this mode take PRICE and MPC from the article record, so
                            ' the order's own price is not used for them.
                            row("PRICE") = oart.PRICE
                            row("MPC") = oart.MPC

                            row("MPC_RABAT") = oart.MPC * (1 - row("RABAT") / 100)
                            row("TOTAL_MPC") = RoundDecimal(row("QUANTITY") * row("MPC_RABAT"), 2)
                        End If
                    Else
                        ' Any other m_SKLADISTE_TIP works from the order price without tax:
                        ' discount first, then quantity, then tax. With price 100, discount 10,
                        ' count 2 and PDV 25: PRICE_RABAT 90, TOTAL_VPC 180, TOTAL_MPC 225, each
                        ' total rounded to 2 decimals.
                        row("PRICE") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE")
                        row("MPC") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE") * (1 + row("PDV") / 100)

                        row("PRICE_RABAT") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE") - (GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE") * GetValue(oSO.dtArticals.Rows(i), "SOA_DISCOUNT")) / 100
                        row("TOTAL_VPC") = RoundDecimal(row("PRICE_RABAT") * GetValue(oSO.dtArticals.Rows(i), "SOA_COUNT"), 2)
                        row("PRICE") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE")
                        row("TOTAL_MPC") = RoundDecimal(row("TOTAL_VPC") * (1 + row("PDV") / 100), 2)
                    End If

                Catch ex As Exception
                    ' row is still Nothing if Rows.Add itself failed, so there is nothing to take
                    ' out.
                    If row IsNot Nothing Then m_dtDataSource.Rows.Remove(row)
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

            Next
            ' Commits any pending cell edit in grdStavke so that the grid and m_dtDataSource agree
            ' after the rows were replaced.
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Same flow as LoadSO but driven by an offer: only the offer is linked on m_Nalog, and the
    ''' source columns use the OA_ prefix. Each line again has its own Try, and a row that fails
    ''' partway is removed.
    ''' </summary>
    Public Sub LoadOfferArticles(oOffer As FIN_Offer)
        Try
            ClearControls()

            SetMode(3)
            m_dtDataSource.Rows.Clear()

            dtDatePrijem.Value = Now
            m_Nalog.COMPANY_ID = oOffer.COMPANY_ID
            m_Nalog.CONTACT_ID = oOffer.CONTACT_ID

            m_Nalog.OFFER_ID = oOffer.ID
            m_Nalog.OFFER_LABEL = oOffer.OFFER_LABEL

            lblCompany.Text = oOffer.COMPANY_NAME
            lblContact.Text = oOffer.CONTACT_NAME

            lblBill.Text = ""

            lblPonuda.Text = oOffer.OFFER_LABEL
            If G_Postavke_LOCAL.SER_TRANSFER_DESC_TO_FROM_OFFER Then
                txtNapomena.Text = oOffer.DESCRIPTION
            End If


            For i = 0 To oOffer.dtArticals.Rows.Count - 1
                Dim row As DataRow = Nothing
                Try
                    row = m_dtDataSource.Rows.Add()

                    row("ID") = 0
                    row("NAZIV") = oOffer.dtArticals.Rows(i)("ART_NAZIV")
                    row("OPIS") = oOffer.dtArticals.Rows(i)("OA_ART_OPIS")
                    row("ARTIKAL_ID") = oOffer.dtArticals.Rows(i)("OA_ART_ID")
                    row("CODE") = oOffer.dtArticals.Rows(i)("ART_SIFRA")
                    row("QUANTITY") = oOffer.dtArticals.Rows(i)("OA_COUNT")
                    row("RABAT") = oOffer.dtArticals.Rows(i)("OA_DISCOUNT")
                    row("JED_MJERE") = oOffer.dtArticals.Rows(i)("OA_MJERA")

                    Dim ART_ID As Integer = oOffer.dtArticals.Rows(i)("OA_ART_ID")

                    Dim oart As New FIN_Artical(ART_ID)
                    row("PDV") = oart.TAX_value
                    row("PDV_ID") = oart.TAXES_ID


                    ' In mode 2, services and goods both also get PRICE_RABAT and TOTAL_VPC,
                    ' computed after the inner branch from whichever PRICE it chose. TOTAL_MPC
                    ' here is the product plus 0.0001, with no rounding.
                    If m_SKLADISTE_TIP = 2 Then
                        If oart.IS_USLUGA Then
                            row("PRICE") = GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE")

                            row("MPC") = GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE") * (1 + row("PDV") / 100)
                            row("MPC_RABAT") = row("PRICE") * (1 + row("PDV") / 100) * (1 - row("RABAT") / 100)
                            row("TOTAL_MPC") = row("QUANTITY") * row("MPC_RABAT") + 0.0001

                        Else

                            row("PRICE") = oart.PRICE
                            row("MPC") = oart.MPC

                            row("MPC_RABAT") = oart.MPC * (1 - row("RABAT") / 100)
                            row("TOTAL_MPC") = row("QUANTITY") * row("MPC_RABAT") + 0.0001

                        End If
                        ' Example: PRICE 80 from the article and RABAT 25 give PRICE_RABAT 60, and
                        ' with count 3 TOTAL_VPC is 180.
                        row("PRICE_RABAT") = row("PRICE") - ((row("PRICE") * row("RABAT")) / 100)
                        row("TOTAL_VPC") = RoundDecimal(row("PRICE_RABAT") * GetValue(oOffer.dtArticals.Rows(i), "OA_COUNT"), 2)

                    Else

                        ' Outside mode 2, the offer's stored MPC and discounted MPC are copied as
                        ' they are rather than derived from PDV. PRICE_RABAT and TOTAL_VPC are
                        ' recomputed, and TOTAL_MPC is built from the rounded TOTAL_VPC.
                        row("PRICE") = GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE")
                        row("MPC") = GetValue(oOffer.dtArticals.Rows(i), "OA_MPC")
                        row("MPC_RABAT") = GetValue(oOffer.dtArticals.Rows(i), "OA_MPC_WITH_DISCOUNT")

                        row("PRICE_RABAT") = GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE") - (GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE") * GetValue(oOffer.dtArticals.Rows(i), "OA_DISCOUNT")) / 100
                        row("TOTAL_VPC") = RoundDecimal(row("PRICE_RABAT") * GetValue(oOffer.dtArticals.Rows(i), "OA_COUNT"), 2)
                        row("PRICE") = GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE")
                        row("TOTAL_MPC") = RoundDecimal(row("TOTAL_VPC") * (1 + row("PDV") / 100), 2)

                    End If
                    ' These columns are set after the pricing, so a line whose price fails never
                    ' gets them, and its row is removed in the Catch anyway.
                    row("DESCRIPTION_ADDITIONAL") = GetValue(oOffer.dtArticals.Rows(i), "OA_ART_OPIS2")
                    row("DELETED") = False
                    row("DELETE") = "BRIŠI"
                Catch ex As Exception
                    If row IsNot Nothing Then m_dtDataSource.Rows.Remove(row)
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

            Next
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Builds the drop-down lists used by the item grid. The article and tax tables are shared
    ''' globals, loaded only when they are Nothing and reused on later calls.
    ''' </summary>
    Public Sub CreateValueList()
        Try
            If G_Articles Is Nothing Then
                Dim db As New DAL_DB_FINANCE(G_ConString)
                G_Articles = db.FIN_ARTIKLI_GetAll()

            End If

            If G_TaxGroups Is Nothing Then
                GetAllTaxes()
            End If
            ' With this setting on, only TaxesO is rebuilt, from the tax groups marked valid, and
            ' ProductsO and CodesO keep whatever they held before.
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                TaxesO = New ValueList

                For i = 0 To G_TaxGroups.Rows.Count - 1
                    If CBool(G_TaxGroups.Rows(i)("TAX_IS_VALID")) Then
                        ' The item's display text is the tax name, and its value wraps TAX_ID in a
                        ' BASE_IMPUT.
                        TaxesO.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_TaxGroups.Rows(i), "TAX_ID"))), CStr(G_TaxGroups.Rows(i)("TAX_NAME")))

                    End If
                Next
            Else
                ProductsO = New ValueList
                CodesO = New ValueList
                ' Only active articles are listed. ProductsO and CodesO get one entry each per
                ' article, both keyed by ART_ID, so a name and its code map to the same id.
                For i = 0 To G_Articles.Rows.Count - 1
                    ' A null ART_ACTIVE or ART_ID makes the conversion throw, which ends the loop
                    ' through the outer Catch and leaves the lists partly filled.
                    If CBool(G_Articles.Rows(i)("ART_ACTIVE")) Then
                        ProductsO.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_Articles.Rows(i), "ART_ID"))), CStr(G_Articles.Rows(i)("ART_NAZIV")))
                        CodesO.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_Articles.Rows(i), "ART_ID"))), CStr(G_Articles.Rows(i)("ART_SIFRA")))
                    End If
                Next
                CodesO.SortStyle = ValueListSortStyle.Ascending
                ProductsO.SortStyle = ValueListSortStyle.Ascending
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Attaches the article lists to the NAZIV and CODE columns. CreateValueList runs first so that
    ''' ProductsO and CodesO are built before they are assigned.
    ''' </summary>
    Public Sub LoadProductsValueList()
        Try

            CreateValueList()
            ' The named lists ARTIKLI and SIFRE are removed from the layout if present, while the
            ' columns below get ProductsO and CodesO directly rather than by name.
            If grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
            If grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")

            ' DropDownValidate makes the cell a drop-down whose entries are checked against the
            ' attached list.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = UltraWinGrid.ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = ProductsO


            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = UltraWinGrid.ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = CodesO


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the form into m_Nalog. Returns False only when the code prompt is cancelled, the code
    ''' lookup fails, the user is inactive, the code is wrong, or an exception occurs.
    ''' </summary>
    Public Function SetData() As Boolean
        ' SetData starts True and each failing branch below only sets it False. Nothing returns
        ' early, so the fields are still copied even when authentication failed.
        SetData = True
        Try

            ' Only forms in mode 3, as set by LoadSO and LoadOfferArticles, record the creating
            ' user, and other modes leave USR_ID_CREATED untouched.
            If m_mode = 3 Then
                If varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE Then
                    Try

                        ' Asks for a user code in a dialog, and cancelling sets the result False
                        ' without a message.
                        Dim FORM As New frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
                        If FORM.ShowDialog = Windows.Forms.DialogResult.OK Then

                            Dim FORM2 As New DRATATO.frm_BASE_DB_Get

                            ' The trimmed code is passed to a lookup form, which returns a
                            ' BASE_User in ResObj when isOK is set.
                            FORM2.SetAction(123, FORM.CHOSED_VALUE.Trim)
                            FORM2.ShowDialog()
                            ' If the lookup itself fails, its error is shown and SetData is False.
                            If FORM2.isOK Then
                                Dim user As BASE_User = FORM2.ResObj
                                If user.CanUserLogin Then
                                    If user.USR_IS_ACTIVE Then
                                        m_Nalog.USR_ID_CREATED = user.ID
                                    Else
                                        MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                                        SetData = False
                                    End If

                                Else
                                    MessageBox.Show("Neispravna šifra!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                                    SetData = False
                                End If
                            Else
                                MessageBox.Show(FORM2.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                                SetData = False
                            End If
                            FORM2.Dispose()
                        Else
                            SetData = False
                        End If
                        FORM.Dispose()
                    Catch ex As Exception
                        ' Errors from the dialogs are swallowed here with no message, leaving only
                        ' the False result.
                        SetData = False
                    End Try

                Else

                    ' Without authentication on bill close, the logged-in user is recorded as the
                    ' creator.
                    m_Nalog.USR_ID_CREATED = G_Korisnik_Logged.ID
                End If

            End If

            m_Nalog.DATE_PRIJEM = dtDatePrijem.Value


            m_Nalog.DATE_FINISHED = Check_DBNULL(dtDateFinished.Value)
            m_Nalog.DATE_OBAVIJESTI = Check_DBNULL(dtDateObavjesti.Value)
            m_Nalog.DATE_PICK_UP = Check_DBNULL(dtDatePickUP.Value)
            m_Nalog.DATE_PREDMET_KUPNJA = Check_DBNULL(dtPredmetKupnja.Value)
            m_Nalog.DATE_ROK_ISPORUKE = Check_DBNULL(dtDateRokIsporuke.Value)

            m_Nalog.OPIS_KVARA = txtOpisKvara.Text
            m_Nalog.NAPOMENA = txtNapomena.Text
            m_Nalog.PRILOZI = txtPredmetDodaci.Text
            m_Nalog.PROIZVOD_MODEL = txtPredmetModel.Text
            m_Nalog.PROIZVOD_OPREMA = txtPredmetServisa.Text
            m_Nalog.PROIZVOD_SERIJSKI_BROJ = txtPredmetSerijskiBroj.Text
            m_Nalog.LOKACIJA = txtLokacija.Text
            ' The grid's table is handed over whole, including rows flagged DELETED.
            m_Nalog.dtImput = m_dtDataSource

            m_Nalog.NAPOMENA_INTERNA = txtNapomena_INTERNA.Text

            m_Nalog.PRIJAMNI_BROJ = txtPrijemniBroj.Text

            ' Runs last, after the items and fields are copied. An exception anywhere above shows
            ' a message and returns False.
            Recalculate_DOC()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            SetData = False
        End Try
    End Function


End Class
