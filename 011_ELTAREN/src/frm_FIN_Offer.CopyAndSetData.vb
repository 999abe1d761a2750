' Fills, edits and checks an offer form whose lines are kept in a DataTable behind a grid. An
' offer is seeded either from a note or by copying an existing offer's article lines.
' CreateValueList builds the drop-down lists, and LoadProductsValueList binds the grid to a view
' of m_dtDataSource and attaches those lists, creating the table on the first load. ValidateFields
' checks dates and line descriptions. SetData may require a user code in add mode, then copies the
' form values and the whole line table into m_Offer.
Imports DRATATO
Imports DRATATO.Mod_Main

Partial Public Class frm_FIN_Offer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Compared with the add mode in SetData to decide whether the creating user has to be set or
    ''' authenticated.
    ''' </summary>
    Dim m_mode As Integer
    ''' <summary>
    ''' The offer being edited. LoadOfferArticles replaces it with the passed object, and SetData
    ''' writes the form values back into it.
    ''' </summary>
    Dim m_Offer As FIN_Offer
    ''' <summary>
    ''' Line table behind the grid. Rows marked DELETED stay in it and are only hidden by the view's
    ''' filter.
    ''' </summary>
    Dim m_dtDataSource As DataTable

    ''' <summary>
    ''' Passed with m_dt_CompanyCjenik and the company ID to SetCompany_AutoRabat_PosebniCjenik when
    ''' an offer is loaded.
    ''' </summary>
    Dim m_COMPANY_RABAT As Double
    Dim m_dt_CompanyCjenik As DataTable

    ''' <summary>
    ''' Starts a new offer in add mode for the note's company and contact, keeping the note's ID in
    ''' UPIT_ID. No lines are added.
    ''' </summary>
    Public Sub LoadNoteData(ByVal oNote As CRM_Note)
        Try
            ClearControls()
            SetMode(ENUM_FORM_MODE.ENUM_FORM_MODE_ADD, Nothing)

            ' Rows are cleared rather than the table replaced, so the grid's view stays bound to
            ' the same table.
            m_dtDataSource.Rows.Clear()
            dtOfferDate.Value = Now
            ' Validity is today plus the configured number of days; for example 15 days from now
            ' when the setting is 15.
            dtOfferValidity.Value = Now.AddDays(G_Postavke_DB.FIN_OFFER_DAYS_VALID)

            m_Offer.COMPANY_ID = oNote.CompanyID
            m_Offer.CONTACT_ID = oNote.ContactID
            m_Offer.UPIT_ID = oNote.NoteID
            ' The label, SO_ID and BILL_ID are reset so the new offer carries none of them. With
            ' the label empty, the check below shows "-".
            m_Offer.OFFER_LABEL = ""
            m_Offer.SO_ID = 0
            m_Offer.BILL_ID = 0


            lblCompany.Text = oNote.CompanyName
            lblContact.Text = oNote.ContactName
            lblUpit.Text = oNote.LABEL

            lblPDV.Text = "0"
            lblTotal.Text = "0"

            If m_Offer.OFFER_LABEL = "" Then
                lblOffer.Text = "-"
            Else
                lblOffer.Text = m_Offer.OFFER_LABEL
            End If

            ' Runs after COMPANY_ID is set, because the company ID is one of its inputs.
            SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Offer.COMPANY_ID, 0)
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new offer in add mode from an existing offer's data. Its article lines are copied
    ''' into the grid table with prices, discounts and margins recomputed per line.
    ''' </summary>
    Public Sub LoadOfferArticles(ByVal myOffer As FIN_Offer)
        Try
            ClearControls()
            SetMode(ENUM_FORM_MODE.ENUM_FORM_MODE_ADD, Nothing)

            m_dtDataSource.Rows.Clear()
            ' The passed object itself becomes the form's offer, so the fields cleared below are
            ' also changed on the caller's object.
            m_Offer = myOffer

            dtOfferDate.Value = Now
            dtOfferValidity.Value = Now.AddDays(G_Postavke_DB.FIN_OFFER_DAYS_VALID)

            ' Label, SO_ID and BILL_ID are zeroed so the copy is not tied to the source offer's
            ' number or links.
            m_Offer.OFFER_LABEL = ""
            m_Offer.SO_ID = 0
            m_Offer.BILL_ID = 0

            m_Offer.COMPANY_ID = m_Offer.COMPANY_ID
            m_Offer.CONTACT_ID = m_Offer.CONTACT_ID

            lblCompany.Text = m_Offer.COMPANY_NAME
            lblContact.Text = m_Offer.CONTACT_NAME

            txtNapomena.Text = m_Offer.DESCRIPTION

            lblPDV.Text = "0"
            lblTotal.Text = "0"

            If m_Offer.OFFER_LABEL = "" Then
                lblOffer.Text = "-"
            Else
                lblOffer.Text = m_Offer.OFFER_LABEL
            End If

            Dim vART_ID As Integer
            Dim vMPC_RABAT As Double

            For i As Integer = 0 To m_Offer.dtArticals.Rows.Count - 1

                Dim oRow As DataRow = Nothing

                ' Each source line has its own Try. A failing line shows a message and the loop
                ' moves on, and the row already added by Rows.Add is removed from the table.
                Try

                    oRow = m_dtDataSource.Rows.Add

                    ' ID 0 is written on every copied line rather than the source line's ID.
                    oRow.Item("ID") = 0
                    vART_ID = m_Offer.dtArticals.Rows(i).Item("OA_ART_ID")
                    oRow.Item("NAZIV") = m_Offer.dtArticals.Rows(i).Item("ART_NAZIV")
                    oRow.Item("OPIS") = m_Offer.dtArticals.Rows(i).Item("OA_ART_OPIS")
                    oRow.Item("ARTIKAL_ID") = vART_ID
                    oRow.Item("CODE") = m_Offer.dtArticals.Rows(i).Item("ART_SIFRA")
                    oRow.Item("KPD") = GetStringValue(m_Offer.dtArticals.Rows(i), "ART_SIFRA_KPD")
                    oRow.Item("QUANTITY") = m_Offer.dtArticals.Rows(i).Item("OA_COUNT")
                    oRow.Item("RABAT") = m_Offer.dtArticals.Rows(i).Item("OA_DISCOUNT")
                    oRow.Item("JED_MJERE") = m_Offer.dtArticals.Rows(i).Item("OA_MJERA")
                    oRow.Item("PRICE") = GetValue(m_Offer.dtArticals.Rows(i), "OA_PRICE")
                    oRow.Item("ART_PN") = GetValue(m_Offer.dtArticals.Rows(i), "OA_PN")
                    ' Discounted unit price. For example, price 100 with discount 15 gives 100 -
                    ' (100 * 15 / 100) = 85.
                    oRow.Item("PRICE_RABAT") = GetValue(m_Offer.dtArticals.Rows(i), "OA_PRICE") - ((GetValue(m_Offer.dtArticals.Rows(i), "OA_PRICE") * GetValue(m_Offer.dtArticals.Rows(i), "OA_DISCOUNT")) / 100)

                    ' Line total is the discounted price times the count, rounded to 2 decimals;
                    ' 85 * 3 gives 255.00.
                    oRow.Item("TOTAL") = RoundDecimal((oRow.Item("PRICE_RABAT") * GetValue(m_Offer.dtArticals.Rows(i), "OA_COUNT")), 2)

                    oRow.Item("PDV") = GetValue(m_Offer.dtArticals.Rows(i), "TAX_VALUE")
                    oRow.Item("PNP") = GetValue(m_Offer.dtArticals.Rows(i), "TAX_PNP_VALUE")

                    oRow.Item("PDV_ID") = GetValue(m_Offer.dtArticals.Rows(i), "OA_TAX_ID")

                    oRow.Item("DESCRIPTION_ADDITIONAL") = GetValue(m_Offer.dtArticals.Rows(i), "OA_ART_OPIS2")
                    oRow.Item("DELETED") = False
                    ' Text shown in the delete column of each line.
                    oRow.Item("DELETE") = "BRIŠI"


                    oRow.Item("MPC") = GetValue(m_Offer.dtArticals.Rows(i), "OA_MPC")
                    vMPC_RABAT = GetValue(m_Offer.dtArticals.Rows(i), "OA_MPC_WITH_DISCOUNT")
                    ' A stored discounted retail price of 0 is treated as missing and computed
                    ' from MPC. For example, MPC 125 with RABAT 15 gives 125 * 0.85 = 106.25.
                    If vMPC_RABAT = 0 Then
                        oRow.Item("MPC_RABAT") = RoundDecimal((oRow.Item("MPC") * (1 - (oRow.Item("RABAT") / 100))), 2)
                    Else
                        oRow.Item("MPC_RABAT") = vMPC_RABAT
                    End If


                    oRow.Item("PRICE_NABAVA") = GetValue(m_Offer.dtArticals.Rows(i), "OA_PRICE_NABAVA")
                    ' Margin for the line: discounted price minus purchase price, times quantity.
                    ' For 85 and 60 with quantity 3 this gives 255 - 180 = 75.
                    oRow.Item("RUC_TOTAL") = (oRow.Item("PRICE_RABAT") * oRow.Item("QUANTITY")) - (oRow.Item("PRICE_NABAVA") * oRow.Item("QUANTITY"))

                Catch ex As Exception
                    If oRow IsNot Nothing Then m_dtDataSource.Rows.Remove(oRow)
                    Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next
            ' Runs once after all lines are in, so the totals shown reflect only the rows that
            ' survived the loop.
            Recalculate()
            SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Offer.COMPANY_ID, 0)
            ' Pushes any pending grid edits to the data source after the table was filled and
            ' recalculated.
            grdStavke.UpdateData()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the tax list, and the article name, code and barcode lists when article lists are in
    ''' use. The article table and tax groups are loaded only while their shared values are Nothing,
    ''' so later calls reuse the first load.
    ''' </summary>
    Public Sub CreateValueList()
        Try
            If G_Articles Is Nothing Then
                Dim dal As DAL_DB_FINANCE = New DAL_DB_FINANCE(G_ConString)
                G_Articles = dal.FIN_ARTIKLI_GetAll
            End If

            If G_TaxGroups Is Nothing Then
                GetAllTaxes()
            End If

            ' When this setting is on, only the tax list is rebuilt. ProductsO, CodesO and
            ' BarcodesO keep whatever they held before.
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then
                TaxesO = New Infragistics.Win.ValueList

                For i As Integer = 0 To G_TaxGroups.Rows.Count - 1
                    If G_TaxGroups.Rows(i).Item("TAX_IS_VALID") Then
                        ' Each item stores a BASE_IMPUT built from TAX_ID as its data value and
                        ' shows TAX_NAME. Only groups with TAX_IS_VALID are listed.
                        TaxesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_TaxGroups.Rows(i), "TAX_ID")), G_TaxGroups.Rows(i).Item("TAX_NAME"))
                    End If
                Next

            Else

                ProductsO = New Infragistics.Win.ValueList
                CodesO = New Infragistics.Win.ValueList
                BarcodesO = New Infragistics.Win.ValueList
                TaxesO = New Infragistics.Win.ValueList

                For i As Integer = 0 To G_Articles.Rows.Count - 1
                    ' An article is listed only if it is active and flagged as either ROBA or
                    ' USLUGA; an inactive article never appears, whatever its flags.
                    If G_Articles.Rows(i).Item("ART_ACTIVE") And (GetValue(G_Articles.Rows(i), "ART_IS_ROBA") Or GetValue(G_Articles.Rows(i), "ART_IS_USLUGA")) Then
                        ProductsO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i).Item("ART_NAZIV"))
                        CodesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i).Item("ART_SIFRA"))


                        ' Articles without a barcode are left out of the barcode list, so it can
                        ' hold fewer items than the name and code lists.
                        If GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD") <> "" Then
                            BarcodesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD"))
                        End If

                    End If
                Next

                For i As Integer = 0 To G_TaxGroups.Rows.Count - 1
                    If G_TaxGroups.Rows(i).Item("TAX_IS_VALID") Then
                        TaxesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_TaxGroups.Rows(i), "TAX_ID")), G_TaxGroups.Rows(i).Item("TAX_NAME"))
                    End If
                Next
                ' The three article lists are sorted ascending. TaxesO keeps the order of the tax
                ' group rows.
                CodesO.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                ProductsO.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                BarcodesO.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Must run before lines are loaded. It creates the line table on the first call and binds the
    ''' grid, then attaches the drop-down lists to its columns.
    ''' </summary>
    Public Sub LoadProductsValueList()
        Try

            CreateValueList()

            ' A band with no columns means nothing has been bound yet. Only then is a new table
            ' created, so later calls keep the existing lines.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then m_dtDataSource = CreateAccount_DataSource()

            Dim view1 As New DataView(m_dtDataSource)
            ' Deleted lines stay in the table with DELETED True and are only hidden here.
            view1.RowFilter = "DELETED=FALSE"

            ' Binding comes before the column setup below, since the NAZIV, CODE, PDV and
            ' ART_BAR_KOD columns come from this data source.
            grdStavke.DataSource = view1

            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then
                ' Any layout list with the same key is removed before the column is given the new
                ' list object.
                If grdStavke.DisplayLayout.ValueLists.Exists("PDV") Then grdStavke.DisplayLayout.ValueLists.Remove("PDV")

                ' DropDownValidate limits the cell to values from the attached list.
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").ValueList = TaxesO
            Else
                If grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
                If grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")
                If grdStavke.DisplayLayout.ValueLists.Exists("PDV") Then grdStavke.DisplayLayout.ValueLists.Remove("PDV")
                If grdStavke.DisplayLayout.ValueLists.Exists("ART_BAR_KOD") Then grdStavke.DisplayLayout.ValueLists.Remove("ART_BAR_KOD")

                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = ProductsO

                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = CodesO

                grdStavke.DisplayLayout.Bands(0).Columns("PDV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").ValueList = TaxesO

                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").ValueList = BarcodesO
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Returns False when authentication fails or is cancelled, or when the user chooses to enter
    ''' the special tax. The form values are copied into m_Offer after authentication even when it
    ''' returned False.
    ''' </summary>
    Public Function SetData() As Boolean
        SetData = True

        Dim bw As DRATATO.frm_BASE_DB_Get
        Dim oUser As BASE_User
        Dim helpEditTxt As frm_HELP_EditTxt_ORIG

        Try

            If (m_mode = ENUM_FORM_MODE.ENUM_FORM_MODE_ADD) Then
                ' With this setting on, a new offer needs a user code. The user must be able to
                ' log in, be active and have offer administration rights, or the save is refused
                ' with a message.
                If varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE = True Then
                    Try
                        helpEditTxt = New frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
                        If helpEditTxt.ShowDialog() = DialogResult.OK Then
                            bw = New DRATATO.frm_BASE_DB_Get
                            ' The trimmed code is passed with action 123, and the dialog shown
                            ' next returns the result in isOK, ResObj and m_bw_ErrMess.
                            bw.SetAction(123, helpEditTxt.CHOSED_VALUE.Trim)
                            bw.ShowDialog()
                            If bw.isOK = True Then
                                oUser = bw.ResObj
                                If oUser.CanUserLogin = True Then
                                    If oUser.USR_IS_ACTIVE = True Then
                                        If oUser.USR_CAN_ADMINISTRATE_OFFERS = True Then
                                            m_Offer.USR_ID_CREATED = oUser.ID
                                        Else
                                            MessageBox.Show("Korisnik nema pravo administracije ponuda!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            SetData = False
                                        End If
                                    Else
                                        MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        SetData = False
                                    End If
                                Else
                                    MessageBox.Show("Neispravna šifra!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    SetData = False
                                End If
                            Else
                                MessageBox.Show(bw.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                SetData = False
                            End If
                            bw.Dispose()
                        Else
                            ' Closing the code dialog without OK also refuses the save, with no
                            ' message.
                            SetData = False
                        End If
                    Catch ex As Exception
                        SetData = False
                    Finally
                        If helpEditTxt IsNot Nothing Then helpEditTxt.Dispose()
                    End Try
                Else
                    ' Without authentication the logged-in user becomes the creator. In edit mode
                    ' USR_ID_CREATED is not touched.
                    m_Offer.USR_ID_CREATED = G_Korisnik_Logged.ID
                End If
            End If

            m_Offer.DATE_CREATED = Now

            m_Offer.DATE_DOCUMENT = CDate(dtOfferDate.Value)
            m_Offer.DATE_VALID = (dtOfferValidity.Value)
            m_Offer.DESCRIPTION = txtNapomena.Text
            m_Offer.DESCRIPTION_INTERN = txtNapomena_INTERNA.Text
            ' Totals are read back from the labels that Recalculate fills, so the labels must hold
            ' numbers.
            m_Offer.PRICE = CDbl(lblNetto.Text)
            m_Offer.PDV = CDbl(lblPDV.Text)
            m_Offer.MPC_TOTAL = CDbl(lblTotal.Text)

            ' The full table is passed, including lines marked DELETED that the grid does not
            ' show.
            m_Offer.dtImput = m_dtDataSource

            For i As Integer = 0 To m_dtDataSource.Rows.Count - 1
                ' The question is asked for each line not marked deleted with HAVE_PP while PP_IZNOS is 0. Yes stops
                ' the save and opens the special tax entry. No goes on to the next line and may
                ' ask again.
                If GetValue(m_dtDataSource.Rows(i), "HAVE_PP") And Not GetValue(m_dtDataSource.Rows(i), "DELETED") And m_Offer.PP_IZNOS = 0 Then
                    If MessageBox.Show("Postiji artikli na koje bi trebalo obračunati posebni porez." & vbNewLine & "Želite li prekinuti opciju zaključivanja računa i unjeti posebni porez na motorna vozila?", "Uplit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        SetData = False
                        btnPP_Click(Nothing, Nothing)
                        Exit For
                    End If
                End If
            Next

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when the grid has at least one row and both dates are set, validity is not
    ''' before the offer date, and each visible line has a description of 1 to 1000 characters. It
    ''' stops at the first failure and shows one message.
    ''' </summary>
    Public Function ValidateFields() As Boolean

        Try
            ValidateFields = True

            Dim errMess As String = ""

            If grdStavke.Rows.Count = 0 Then
                errMess = "Ponuda treba imati barem jednu stavku!"
                grdStavke.Focus()
                ValidateFields = False
            ElseIf Mod_Main.Check_DBNULL(dtOfferDate.Value) Is Nothing Then
                errMess = "Unesite datum ponude!"
                dtOfferDate.Focus()
                ValidateFields = False
            ElseIf Mod_Main.Check_DBNULL(dtOfferValidity.Value) Is Nothing Then
                errMess = "Unesite datum valjanosti ponude!"
                dtOfferValidity.Focus()
                ValidateFields = False
            ElseIf Mod_Main.DateToMinHour(dtOfferValidity.Value) < Mod_Main.DateToMinHour(dtOfferDate.Value) Then
                errMess = "Datum valjanosti ponude ne može biti manji od datuma ponude!"
                dtOfferValidity.Focus()
                ValidateFields = False
            Else
                For i As Integer = 0 To grdStavke.Rows.Count - 1
                    ' The grid's empty add row and rows flagged DELETED are skipped.
                    If Not GetValue(grdStavke.Rows(i), "DELETED") And Not grdStavke.Rows(i).IsAddRow Then

                        ' The length limit is checked before the empty check. A 1200-character
                        ' description reports "1200 / 1000" and selects that cell.
                        If (grdStavke.Rows(i).Cells("OPIS").Value).ToString.Length > 1000 Then
                            errMess = "Opis stavke prešao maksimalni broj karaktera!"
                            errMess += vbNewLine & (grdStavke.Rows(i).Cells("OPIS").Value).ToString.Length.ToString & " / " & 1000

                            grdStavke.Rows(i).Cells("OPIS").Selected = True
                            ValidateFields = False
                            Exit For
                        End If

                        ' A description made only of spaces counts as empty.
                        If (grdStavke.Rows(i).Cells("OPIS").Value).ToString.Trim.Length = 0 Then
                            errMess = "Obavezan upis polja polja 'Opis'!"
                            grdStavke.Rows(i).Cells("OPIS").Selected = True
                            ValidateFields = False
                            Exit For
                        End If
                    End If
                Next

            End If


            ' An empty message never reaches the message box, though all the failing branches
            ' above set one.
            If Not ValidateFields And errMess <> "" Then
                MessageBox.Show(errMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            ' An unexpected error counts as failed validation, so the caller does not save.
            Return False
        End Try
    End Function
End Class
