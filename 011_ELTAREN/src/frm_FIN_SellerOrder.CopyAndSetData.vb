' Prepares the seller order form's item grid and moves data between the form and the order object
' m_SellerOrder. LoadSellerOrderArticles starts a new order from an existing order's article lines
' and fills m_dtDataSource. LoadProductsValueList calls CreateValueList, then binds the grid to a
' view of m_dtDataSource and attaches the dropdown lists to its columns. Before saving, SetData
' copies the header fields, the totals dTotal, dPDV and dTotal_MPC, and the line table back into
' m_SellerOrder, and ValidateFields checks the input. Errors go to SHOW_EXCEPTION_MESSAGE and are
' not rethrown, so callers continue after a failure.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Net.Mail
Imports DRATATO

Partial Public Class frm_FIN_SellerOrder
    Inherits System.Windows.Forms.Form

#Region "Clases & variables"
#End Region

#Region "controls"
#End Region

#Region "form events"

#End Region

#Region "function and subs"


    ''' <summary>
    ''' Starts a new order in insert mode from the passed order. SO_ID and BILL_ID are zeroed and
    ''' company, contact and offer label are cleared. Only the article lines, the description and
    ''' the currency settings carry over.
    ''' </summary>
    Public Sub LoadSellerOrderArticles(ByVal my_SellerOrder As FIN_SellerOrder)
        Try
            ClearControls()
            SetMode(ENUM_MODE.INSERT_MODE, Nothing)
            ' Old lines are removed outright rather than flagged DELETED, so the grid starts empty
            ' before the copied lines are added.
            m_dtDataSource.Rows.Clear()
            m_SellerOrder = my_SellerOrder
            dtOrderDate.Value = Now
            ' The planned end defaults to one week after today, so the new order passes the
            ' delivery-after-order-date check in ValidateFields without any edits.
            dtDatePlanedEnd.Value = Now.AddDays(7)
            m_SellerOrder.COMPANY_ID = 0
            m_SellerOrder.CONTACT_ID = Nothing
            m_SellerOrder.OFFER_LABEL = ""
            m_SellerOrder.SO_ID = 0
            m_SellerOrder.BILL_ID = 0
            lblCompany.Text = ""
            lblContact.Text = ""
            txtDescription.Text = m_SellerOrder.DESCRIPTION
            txtMail.Text = ""
            cbIS_VALUTA.Checked = my_SellerOrder.IS_VALUTA
            lblValuta.Text = my_SellerOrder.VALUTA_NAZIV
            ' OFFER_LABEL was set to an empty string a few lines above, so on this path the label
            ' always shows "-".
            If m_SellerOrder.OFFER_LABEL = "" Then
                lblSO_LABELA.Text = "-"
            Else
                lblSO_LABELA.Text = m_SellerOrder.OFFER_LABEL
            End If

            Dim i As Integer

            For i = 0 To m_SellerOrder.dtArticals.Rows.Count - 1
                ' Each line has its own Try, so one bad line shows a message and the rest still
                ' load. The row is added only after its columns are filled, so a line that fails
                ' midway is not kept in the table.
                Try
                    Dim oNewRow As DataRow = m_dtDataSource.NewRow()
                    ' ID is set to 0 instead of being copied, so no copied line keeps the source
                    ' line's identifier.
                    oNewRow("ID") = 0
                    oNewRow("NAZIV") = m_SellerOrder.dtArticals.Rows(i)("ART_NAZIV")
                    oNewRow("OPIS") = m_SellerOrder.dtArticals.Rows(i)("SOA_ART_OPIS")
                    oNewRow("ARTIKAL_ID") = m_SellerOrder.dtArticals.Rows(i)("SOA_ART_ID")
                    oNewRow("CODE") = m_SellerOrder.dtArticals.Rows(i)("ART_SIFRA")
                    oNewRow("ART_BAR_KOD") = GetValue(m_SellerOrder.dtArticals.Rows(i), "ART_BAR_KOD")
                    oNewRow("QUANTITY") = m_SellerOrder.dtArticals.Rows(i)("SOA_COUNT")
                    oNewRow("RABAT") = m_SellerOrder.dtArticals.Rows(i)("SOA_DISCOUNT")
                    oNewRow("JED_MJERE") = m_SellerOrder.dtArticals.Rows(i)("SOA_MJERA")
                    oNewRow("PRICE") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_PRICE") 'cijena bez pdv-a i bez rabata
                    oNewRow("MPC") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_MPC")
                    oNewRow("MPC_RABAT") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_MPC_RABAT")
                    oNewRow("ART_PN") = GetValue(m_SellerOrder.dtArticals.Rows(i), "ART_POVRATNA_NAKNADA")
                    'pp-marza moze biti definirana po artiklu ili na narudzbi-ponudi
                    Dim bIsPPMarza As Boolean = GetValue(m_SellerOrder.dtArticals.Rows(i), "TAX_IS_PP_MARZA") 'informac zapisana na artiklu
                    ' One line with the PP marza flag turns m_IS_PP_MARZA on for the whole form.
                    ' Lines without the flag never turn it off here. The purchase price is kept
                    ' only for flagged lines.
                    If bIsPPMarza Then
                        oNewRow("HAVE_PP_MARZA") = True
                        m_IS_PP_MARZA = True
                        oNewRow("PP_MARZA_NABAVNA_CIJENA") = GetValue(m_SellerOrder.dtArticals.Rows(i), "ART_PRICE_NABAVA")
                    Else
                        oNewRow("HAVE_PP_MARZA") = False
                        oNewRow("PP_MARZA_NABAVNA_CIJENA") = 0
                    End If

                    oNewRow("VPC_VALUTA") = m_SellerOrder.dtArticals.Rows(i)("SOA_VPC_VALUTA")
                    oNewRow("VPC_VALUTA_STAVKA_TOTAL") = m_SellerOrder.dtArticals.Rows(i)("VPC_VALUTA_TOTAL_STAVKA")

                    'cijena bez pdv-a i bez rabata x ono sto odgovara realnom total-u
                    'total bez poreza u valuti

                    oNewRow("PRICE_RABAT") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_PRICE") _
                        - ((GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_PRICE") * GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_DISCOUNT")) / 100)
                    ' PRICE_RABAT is the price minus the discount percent, and TOTAL is that times
                    ' the quantity, rounded to two decimals. For example, price 100 with discount
                    ' 15 gives 85, and quantity 3 gives TOTAL 255.00.
                    oNewRow("TOTAL") = RoundDecimal(oNewRow("PRICE_RABAT") * GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_COUNT"), 2)

                    ' The retail total uses the copied MPC_RABAT as it stands and does not
                    ' recompute it from MPC and RABAT. For example, 12.345 × 2 = 24.69 after
                    ' rounding.
                    oNewRow("TOTAL_MPC") = oNewRow("MPC_RABAT") * oNewRow("QUANTITY")
                    oNewRow("TOTAL_MPC") = RoundDecimal(oNewRow("TOTAL_MPC"), 2)
                    oNewRow("PDV") = GetValue(m_SellerOrder.dtArticals.Rows(i), "TAX_VALUE")
                    oNewRow("PNP") = GetValue(m_SellerOrder.dtArticals.Rows(i), "TAX_PNP_VALUE")
                    oNewRow("PDV_ID") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_TAX_ID")
                    oNewRow("DESCRIPTION_ADDITIONAL") = GetValue(m_SellerOrder.dtArticals.Rows(i), "SOA_ART_OPIS2")
                    ' DELETED is False so the row passes the view filter "DELETED=FALSE" set in
                    ' LoadProductsValueList.
                    oNewRow("DELETED") = False
                    oNewRow("DELETE") = "BRIŠI"
                    m_dtDataSource.Rows.Add(oNewRow)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

            Next
            ' Recalculate runs once after all lines are in the table. UpdateData then commits any
            ' pending grid edit to the data source.
            Recalculate()
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the grid's dropdown lists. The article and tax tables load into the globals
    ''' G_Articles and G_TaxGroups only when they are still Nothing, so later calls reuse them. Each
    ''' list item pairs a BASE_IMPUT key with display text.
    ''' </summary>
    Public Sub CreateValueList()
        Try
            If G_Articles Is Nothing Then
                Dim PRD_DAL As New DAL_DB_FINANCE(G_ConString)
                G_Articles = PRD_DAL.FIN_ARTIKLI_GetAll
            End If

            If G_TaxGroups Is Nothing Then
                GetAllTaxes()
            End If


            Dim i As Integer
            ' With this setting on, only the tax list is rebuilt. ProductsO, CodesO and BarcodesO
            ' keep whatever they held before.
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                TaxesO = New Infragistics.Win.ValueList
                For i = 0 To G_TaxGroups.Rows.Count - 1
                    If G_TaxGroups.Rows(i)("TAX_IS_VALID") Then
                        TaxesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_TaxGroups.Rows(i), "TAX_ID")), G_TaxGroups.Rows(i)("TAX_NAME"))
                    End If

                Next
            Else
                ProductsO = New Infragistics.Win.ValueList
                CodesO = New Infragistics.Win.ValueList
                BarcodesO = New Infragistics.Win.ValueList
                TaxesO = New Infragistics.Win.ValueList

                For i = 0 To G_Articles.Rows.Count - 1
                    ' Only active articles that are goods or services are listed. Name, code and
                    ' barcode items all use the article's ART_ID as key, so a pick in any of the
                    ' three lists points to the same article. Articles with an empty barcode get
                    ' no barcode item.
                    If G_Articles.Rows(i)("ART_ACTIVE") And (GetValue(G_Articles.Rows(i), "ART_IS_ROBA") Or GetValue(G_Articles.Rows(i), "ART_IS_USLUGA")) Then
                        ProductsO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i)("ART_NAZIV"))
                        CodesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i)("ART_SIFRA"))
                        If GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD") <> "" Then
                            BarcodesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD"))
                        End If
                    End If
                Next
                For i = 0 To G_TaxGroups.Rows.Count - 1
                    If G_TaxGroups.Rows(i)("TAX_IS_VALID") Then
                        TaxesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_TaxGroups.Rows(i), "TAX_ID")), G_TaxGroups.Rows(i)("TAX_NAME"))
                    End If
                Next
                ' The article lists are sorted ascending. The tax list keeps the order of
                ' G_TaxGroups.
                CodesO.SortStyle = ValueListSortStyle.Ascending
                ProductsO.SortStyle = ValueListSortStyle.Ascending
                BarcodesO.SortStyle = ValueListSortStyle.Ascending

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' CreateValueList must run first because the lists assigned below are created there.
    ''' </summary>
    Public Sub LoadProductsValueList()
        Try
            CreateValueList()

            ' A new data source is created only while the grid band has no columns yet. Otherwise
            ' the existing m_dtDataSource is bound again.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_dtDataSource = CreateAccount_DataSource()
            End If

            Dim dv As New DataView(m_dtDataSource)
            ' Rows with DELETED true stay in m_dtDataSource but are hidden from the grid, so grid
            ' row counts exclude them.
            dv.RowFilter = "DELETED=FALSE"

            grdStavke.DataSource = dv

            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                ' Any list of the same name is removed from the layout's ValueLists collection.
                ' The columns then get the freshly built lists directly.
                If grdStavke.DisplayLayout.ValueLists.Exists("PDV") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("PDV")
                End If

                ' DropDownValidate checks entered values against the attached list.
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").Style = ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").ValueList = TaxesO
            Else
                If grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
                End If
                If grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")
                End If
                If grdStavke.DisplayLayout.ValueLists.Exists("PDV") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("PDV")
                End If
                If grdStavke.DisplayLayout.ValueLists.Exists("ART_BAR_KOD") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("ART_BAR_KOD")
                End If

                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = ProductsO
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = CodesO
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").Style = ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").ValueList = TaxesO
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Style = ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").ValueList = BarcodesO
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the form into m_SellerOrder. Creator and creation time are overwritten with the
    ''' logged-in user and the current time on every call. The totals come from form fields, so they
    ''' must be current before this runs.
    ''' </summary>
    Public Sub SetData()
        Try
            m_SellerOrder.USR_ID_CREATED = G_Korisnik_Logged.ID
            m_SellerOrder.DATE_CREATED = Now
            m_SellerOrder.NAME = txtNaziv.Text
            m_SellerOrder.SO_PARTNER_NARUDZBA_BR = txtPartnerNarudzbaBroj.Text
            m_SellerOrder.DATE_DOCUMENT = dtOrderDate.Value
            m_SellerOrder.DATE_PLANED_FINISH = dtDatePlanedEnd.Value
            m_SellerOrder.DATE_FINISHED = Check_DBNULL(dtDateFinished.Value)
            m_SellerOrder.DESCRIPTION = txtDescription.Text
            m_SellerOrder.PRICE = dTotal
            m_SellerOrder.PDV = dPDV
            m_SellerOrder.SO_MPI = dTotal_MPC
            ' The whole table is passed, including rows hidden as DELETED.
            m_SellerOrder.dtImput = m_dtDataSource
            m_SellerOrder.SEND_MAIL_ADDRESS = txtMail.Text
            m_SellerOrder.NUM_PRINT = nePRINT_NUM.Value
            m_SellerOrder.SO_FISK2_PROCES = cmbPoslProc.Value
            m_SellerOrder.VALUTA_TECAJ = neVALUTA_TECAJ.Value
            m_SellerOrder.IS_VALUTA = cbIS_VALUTA.Checked
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order. The first failure sets one message, focuses the related
    ''' control and returns False. Later checks are skipped.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            ValidateFields = True
            Dim sMsg As String = ""
            Dim i As Integer
            ' An order with no lines is allowed only when FIN_SO_STAVKE_HIDE is on. Otherwise the
            ' item grid is shown so the user can add a line.
            If grdStavke.Rows.Count = 0 And G_Postavke_LOCAL.FIN_SO_STAVKE_HIDE = False Then
                sMsg = "Nalog treba imati barem jednu stavku!"
                cb_StavkeShow.Checked = True
                grdStavke.Focus()
                ValidateFields = False

            ElseIf m_SellerOrder.USR_ID_RESPONSABLE = 0 Then
                sMsg = "Odaberite odgovornog korisnika!"
                btnListUsers.Focus()
                ValidateFields = False

            ElseIf m_SellerOrder.STATUS_ID = Nothing Then
                sMsg = "Odaberite status naloga!"
                btnListStatusi.Focus()
                ValidateFields = False

            ElseIf Check_DBNULL(dtOrderDate.Value) Is Nothing Then
                sMsg = "Unesite datum naloga!"
                dtOrderDate.Focus()
                ValidateFields = False

            ElseIf Check_DBNULL(dtDatePlanedEnd.Value) Is Nothing Then
                sMsg = "Unesite datum roka isporuke!"
                dtDatePlanedEnd.Focus()
                ValidateFields = False

            ElseIf DateToMinHour(dtOrderDate.Value) > DateToMinHour(dtDatePlanedEnd.Value) Then
                sMsg = "Datum isporuke ne može biti manji od datuma naloga!"
                dtDatePlanedEnd.Focus()
                ValidateFields = False

            ElseIf Check_DBNULL(dtDateFinished.Value) IsNot Nothing AndAlso DateToMinHour(dtDateFinished.Value) < DateToMinHour(dtOrderDate.Value) Then
                sMsg = "Datum naloga ne može biti veći od datuma završetka!"
                dtOrderDate.Focus()
                ValidateFields = False

            ElseIf EmailAddressCheck(txtMail.Text.Trim) = False Then
                sMsg = "Neispravan format e-Maila!"
                txtMail.Focus()
                ValidateFields = False

            ElseIf G_Postavke_DB.FIN_PROFITNI_CENTAR_IRA_OTPREMNICA_MANDATOTY And m_SellerOrder.PROFITNI_CENTAR_ID = 0 And G_Postavke_DB.FIN_HAVE_PROFITNI_CENTAR Then
                sMsg = "Obavezan unos profitnog centra!"
                btnListProfCent.Focus()
                ValidateFields = False

            ElseIf CAN_CLOSE_SO() = False Then
                sMsg = "Kod prebacivanja prodajnog naloga u krajnji status sva fakturirana roba mora biti dostavljena!"
                btnListStatusi.Focus()
                ValidateFields = False

            Else
                ' Line checks run only when every header check passed. Deleted rows and the grid's
                ' add row are skipped. A description must be non-blank and at most 1000
                ' characters, and the message shows the actual length, for example "1204 / 1000".
                For i = 0 To grdStavke.Rows.Count - 1
                    If Not GetValue(grdStavke.Rows(i), "DELETED") And Not grdStavke.Rows(i).IsAddRow Then
                        If grdStavke.Rows(i).Cells("OPIS").Value.ToString.Length > 1000 Then
                            sMsg = "Opis stavke prešao maksimalni broj karaktera!"
                            sMsg += vbNewLine & grdStavke.Rows(i).Cells("OPIS").Value.ToString.Length.ToString & " / 1000"
                            grdStavke.Rows(i).Cells("OPIS").Selected = True
                            ValidateFields = False
                            Exit For
                        End If
                        If grdStavke.Rows(i).Cells("OPIS").Value.ToString.Trim.Length = 0 Then
                            sMsg = "Obavezan upis polja polja 'Opis'!"
                            grdStavke.Rows(i).Cells("OPIS").Selected = True
                            ValidateFields = False
                            Exit For
                        End If
                    End If
                Next
            End If

            ' The message box appears only on failure with a message set. After it closes, ENTER
            ' is sent to the active window through SendKeys.
            If ValidateFields = False And sMsg <> "" Then
                MessageBox.Show(sMsg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                SendKeys.Send("{ENTER}")
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            ' Any exception during validation counts as a failed validation.
            ValidateFields = False
        End Try
    End Function


    ''' <summary>
    ''' Resets the dates: the order date becomes now and both end dates are cleared. The items
    ''' checkbox follows the FIN_SO_STAVKE_HIDE setting. Errors here are swallowed without a
    ''' message.
    ''' </summary>
    Public Sub ClearControls()
        Try
            cb_StavkeShow.Checked = Not G_Postavke_LOCAL.FIN_SO_STAVKE_HIDE
            dtOrderDate.Value = Now
            dtDatePlanedEnd.Value = Nothing
            dtDateFinished.Value = Nothing
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
