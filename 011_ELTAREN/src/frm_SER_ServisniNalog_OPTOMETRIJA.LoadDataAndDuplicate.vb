' Loads a specialist examination order into the form, starts a new order from an existing one, and
' writes the edited values back. LoadData shows an existing order in update mode, and
' DuplicateNalog starts an insert-mode order from another order's company, contact, offer and
' article lines. Both first clear the controls and the shared m_dtDataSource table, then build one
' grid row per article row, deriving discounted prices and totals. CreateValueList fills dropdown
' lists from global tables, which it loads only while they are still Nothing, and
' LoadProductsValueList binds the article and code lists to the grid. SetData copies the form's
' values into m_Nalog and then calls Recalculate_DOC.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.mod_Global
Imports ELTAREN.mod_Global_FIN
Imports DRATATO

Partial Public Class frm_SER_ServisniNalog_OPTOMETRIJA
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Replaces m_Nalog with myOffer, so the later SetData writes edits into this same object. Each
    ''' article row is copied inside its own Try, so a failing row shows a message and the loop goes
    ''' on to the next one. The row is added to the table before its columns are set, so a row that
    ''' fails partway stays in the grid with only the columns set before the error.
    ''' </summary>
    Public Sub LoadData(ByVal myOffer As SER_Nalog)

        Try
            Console.WriteLine(Now.ToString("mm:ss.ffff") & " LOAD DATA 1 ")

            Call ClearControls()
            Call SetMode(FormMode.Update)
            ' Clearing the rows keeps a reload from appending to the previous order's lines.
            m_dtDataSource.Rows.Clear()

            m_Nalog = myOffer
            Call CheckFiles()
            Call DisplayDocumentsCountsOnButtons()

            Me.Text = "ID: " & m_Nalog.ID.ToString
            Me.lblTitle.Text = "Specijalistički pregled:" & " " & m_Nalog.BROJNALOGA
            Me.lblContact.Text = m_Nalog.CONTACT_NAME
            Me.lblBirthday.Text = Mod_Main.DateToString(m_Nalog.CONTACT_BIRTHDATE, False)
            Me.lblNalogStatus.Text = m_Nalog.STATUS
            Me.lblNalogType.Text = m_Nalog.VRSTA
            Me.lblSO.Text = m_Nalog.SO_LABEL
            Me.lblUserAssigned.Text = m_Nalog.USER_ODRADIO
            Me.lblRezervacija.Text = m_Nalog.REZERVACIJA_ID.ToString
            Me.dtDatePrijem.Value = CheckDate(m_Nalog.DATE_PRIJEM)
            Me.lblContact.Text = m_Nalog.CONTACT_NAME
            Me.lblOrganizationUnit.Text = m_Nalog.OrganisationUnit
            Me.txtOpis.Text = m_Nalog.OPIS_KVARA
            Me.txtOpis_DG.Text = m_Nalog.SN_OPIS_DG
            Me.txtOpis_KON.Text = m_Nalog.SN_OPIS_KON
            Me.txtOpis_TH.Text = m_Nalog.SN_OPIS_TH
            Me.txtNapomena.Text = m_Nalog.NAPOMENA
            Me.txtNapomena_INTERNA.Text = m_Nalog.NAPOMENA_INTERNA


            Dim i As Integer
            Dim newRow As DataRow

            ' When dtArticals is Nothing the grid stays empty, and the note-tab highlighting and
            ' the second timing line are skipped as well.
            If Not m_Nalog.dtArticals Is Nothing Then
                For i = 0 To m_Nalog.dtArticals.Rows.Count - 1
                    Try
                        newRow = m_dtDataSource.Rows.Add()

                        newRow("ID") = m_Nalog.dtArticals.Rows(i)("SNA_ID")
                        newRow("NAZIV") = m_Nalog.dtArticals.Rows(i)("ART_NAZIV")
                        newRow("OPIS") = m_Nalog.dtArticals.Rows(i)("SNA_ART_OPIS")
                        newRow("ARTIKAL_ID") = m_Nalog.dtArticals.Rows(i)("SNA_ART_ID")
                        newRow("CODE") = m_Nalog.dtArticals.Rows(i)("ART_SIFRA")
                        newRow("QUANTITY") = m_Nalog.dtArticals.Rows(i)("SNA_COUNT")
                        newRow("RABAT") = m_Nalog.dtArticals.Rows(i)("SNA_DISCOUNT")
                        newRow("JED_MJERE") = m_Nalog.dtArticals.Rows(i)("SNA_MJERA")
                        newRow("PRICE") = GetValue(m_Nalog.dtArticals.Rows(i), "SNA_PRICE") 'Object
                        newRow("MPC") = GetValue(m_Nalog.dtArticals.Rows(i), "SNA_MPC") 'Object
                        newRow("MPC_RABAT") = GetValue(m_Nalog.dtArticals.Rows(i), "SNA_MPC_WITH_DISCOUNT") 'Object
                        ' This total is overwritten later in the same loop by the tax-based
                        ' formula, so only the later value stays in the row.
                        newRow("TOTAL_MPC") = ((newRow("MPC_RABAT") * GetValue(m_Nalog.dtArticals.Rows(i), "SNA_COUNT")) + 0.0001)
                        ' Net unit price after the percentage discount, e.g. price 100 with
                        ' discount 15 gives 100 - 100*15/100 = 85.
                        newRow("PRICE_RABAT") = GetValue(m_Nalog.dtArticals.Rows(i), "SNA_PRICE") - (GetValue(m_Nalog.dtArticals.Rows(i), "SNA_PRICE") * GetValue(m_Nalog.dtArticals.Rows(i), "SNA_DISCOUNT") / 100)
                        ' Net line total rounded to two places, e.g. 85 * 3 = 255.00.
                        newRow("TOTAL_VPC") = RoundDecimal(newRow("PRICE_RABAT") * GetValue(m_Nalog.dtArticals.Rows(i), "SNA_COUNT"), 2)
                        newRow("PDV") = GetValue(m_Nalog.dtArticals.Rows(i), "TAX_VALUE") 'Object
                        newRow("PDV_ID") = GetValue(m_Nalog.dtArticals.Rows(i), "SNA_TAX_ID")
                        newRow("DESCRIPTION_ADDITIONAL") = GetValue(m_Nalog.dtArticals.Rows(i), "SNA_ART_OPIS2")
                        newRow("USER_ASIGNED") = GetStringValue(m_Nalog.dtArticals.Rows(i), "USER_WORKED")
                        newRow("USER_ASIGNED_ID") = m_Nalog.dtArticals.Rows(i)("SNA_USR_ID")
                        newRow("DELETED") = False 'Object
                        newRow("DELETE") = "BRIŠI"
                        ' Gross line total from the net price, quantity and tax percentage plus
                        ' 0.0001, e.g. 85 * 3 * (1 + 25/100) = 318.75, stored as 318.7501.
                        newRow("TOTAL_MPC") = ((newRow("PRICE_RABAT") * GetValue(m_Nalog.dtArticals.Rows(i), "SNA_COUNT")) * (1 + (GetValue(m_Nalog.dtArticals.Rows(i), "TAX_VALUE") / 100))) + 0.0001
                        newRow("SNA_IS_DODATNO") = GetValue(m_Nalog.dtArticals.Rows(i), "SNA_IS_DODATNO")

                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next

                ' Commits any pending grid edits to the bound data source.
                Me.grdStavke.UpdateData()

                ' If both notes have text, the BASE tab is selected last and ends up as the
                ' visible tab, while both tabs get yellow text.
                If Me.txtNapomena_INTERNA.Text.Trim() <> "" Then
                    Me.UltraTabControl2.Tabs("INTERNA").Selected = True
                    Me.UltraTabControl2.Tabs("INTERNA").Appearance.ForeColor = Color.Yellow
                End If

                If Me.txtNapomena.Text.Trim() <> "" Then
                    Me.UltraTabControl2.Tabs("BASE").Selected = True
                    Me.UltraTabControl2.Tabs("BASE").Appearance.ForeColor = Color.Yellow
                End If

                Console.WriteLine(Now.ToString("mm:ss.ffff") & " LOAD DATA 2 ")
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Starts a new order in insert mode from oNalog. It keeps the current m_Nalog object and sets
    ''' only company, contact, offer and creator on it. The lines are copied with ID 0 instead of
    ''' the source SNA_ID, so they carry no link to the source order's line ids.
    ''' </summary>
    Public Sub DuplicateNalog(ByVal oNalog As SER_Nalog)
        Try
            Call ClearControls()
            Call SetMode(FormMode.Insert)
            m_dtDataSource.Rows.Clear()

            ' The reception date is reset to the current time instead of being copied from oNalog.
            Me.dtDatePrijem.Value = Now
            m_Nalog.COMPANY_ID = oNalog.COMPANY_ID
            m_Nalog.CONTACT_ID = oNalog.CONTACT_ID
            m_Nalog.OFFER_ID = oNalog.OFFER_ID
            m_Nalog.OFFER_LABEL = oNalog.OFFER_LABEL
            Me.txtOpis.Text = oNalog.OPIS_KVARA

            Me.txtOpis_DG.Text = m_Nalog.SN_OPIS_DG
            Me.txtOpis_KON.Text = m_Nalog.SN_OPIS_KON
            Me.txtOpis_TH.Text = m_Nalog.SN_OPIS_TH
            Me.lblContact.Text = oNalog.CONTACT_NAME
            ' The creator starts as the logged-in user. In insert mode SetData later sets it
            ' again, either to the logged-in user or to the user found by the code check.
            m_Nalog.USR_ID_CREATED = G_Korisnik_Logged.ID


            Dim i As Integer
            Dim newRow As DataRow

            For i = 0 To oNalog.dtArticals.Rows.Count - 1
                Try
                    ' The row is built with NewRow and added only after every column is set, so a
                    ' row whose copy throws never reaches the table.
                    newRow = m_dtDataSource.NewRow()

                    newRow("ID") = 0
                    newRow("NAZIV") = oNalog.dtArticals.Rows(i)("ART_NAZIV")
                    newRow("OPIS") = oNalog.dtArticals.Rows(i)("SNA_ART_OPIS")
                    newRow("ARTIKAL_ID") = oNalog.dtArticals.Rows(i)("SNA_ART_ID")
                    newRow("CODE") = oNalog.dtArticals.Rows(i)("ART_SIFRA")
                    newRow("QUANTITY") = oNalog.dtArticals.Rows(i)("SNA_COUNT")
                    newRow("RABAT") = oNalog.dtArticals.Rows(i)("SNA_DISCOUNT")
                    newRow("JED_MJERE") = oNalog.dtArticals.Rows(i)("SNA_MJERA")
                    newRow("PRICE") = GetValue(oNalog.dtArticals.Rows(i), "SNA_PRICE") 'Object
                    newRow("PRICE_RABAT") = GetValue(oNalog.dtArticals.Rows(i), "SNA_PRICE") - (GetValue(oNalog.dtArticals.Rows(i), "SNA_PRICE") * GetValue(oNalog.dtArticals.Rows(i), "SNA_DISCOUNT") / 100)
                    newRow("TOTAL_VPC") = RoundDecimal(newRow("PRICE_RABAT") * GetValue(oNalog.dtArticals.Rows(i), "SNA_COUNT"), 2)
                    newRow("MPC") = GetValue(oNalog.dtArticals.Rows(i), "SNA_MPC") 'Object
                    newRow("MPC_RABAT") = GetValue(oNalog.dtArticals.Rows(i), "SNA_MPC_WITH_DISCOUNT") 'Object
                    ' Unlike LoadData, the gross total here is the discounted retail price times
                    ' quantity, rounded to two places, e.g. 106.25 * 3 = 318.75. USER_ASIGNED and
                    ' SNA_IS_DODATNO are not copied.
                    newRow("TOTAL_MPC") = RoundDecimal(newRow("MPC_RABAT") * GetValue(oNalog.dtArticals.Rows(i), "SNA_COUNT"), 2)
                    newRow("PDV") = GetValue(oNalog.dtArticals.Rows(i), "TAX_VALUE") 'Object
                    newRow("PDV_ID") = GetValue(oNalog.dtArticals.Rows(i), "SNA_TAX_ID")
                    newRow("DESCRIPTION_ADDITIONAL") = GetValue(oNalog.dtArticals.Rows(i), "SNA_ART_OPIS2") 'Object
                    newRow("DELETED") = False 'Object
                    newRow("DELETE") = "BRIŠI"
                    m_dtDataSource.Rows.Add(newRow)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            Me.grdStavke.UpdateData()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Builds dropdown lists from the globally cached articles and tax groups. When
    ''' FIN_NOT_USE_ARTICALS_VALUE_LIST is True, only TaxesO is rebuilt; otherwise only ProductsO
    ''' and CodesO are. Whichever lists are not rebuilt keep their earlier contents.
    ''' </summary>
    Public Sub CreateValueList()
        Try


            ' The article table is fetched from the database only while the global is still
            ' Nothing; later calls reuse it.
            If G_Articles Is Nothing Then
                Dim FINDB As New DAL_DB_FINANCE(G_ConString)
                G_Articles = FINDB.FIN_ARTIKLI_GetAll()
            End If

            If G_TaxGroups Is Nothing Then
                GetAllTaxes()
            End If


            Dim i As Integer

            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then
                TaxesO = New Infragistics.Win.ValueList

                For i = 0 To G_TaxGroups.Rows.Count - 1
                    If CBool(G_TaxGroups.Rows(i)("TAX_IS_VALID")) = True Then
                        ' Only valid tax groups are added. Each item's value is a BASE_IMPUT built
                        ' from TAX_ID, and its display text is TAX_NAME.
                        TaxesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_TaxGroups.Rows(i), "TAX_ID")), G_TaxGroups.Rows(i)("TAX_NAME"))
                    End If
                Next


            Else


                ProductsO = New Infragistics.Win.ValueList

                CodesO = New Infragistics.Win.ValueList

                ' Each active article gives one item in both lists, both built from the same
                ' ART_ID. The product list shows ART_NAZIV and the code list shows ART_SIFRA.
                For i = 0 To (G_Articles.Rows.Count - 1)
                    If CBool(G_Articles.Rows(i)("ART_ACTIVE")) = True Then
                        ProductsO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i)("ART_NAZIV"))
                        CodesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i)("ART_SIFRA"))
                    End If
                Next

                ' Ascending sort orders each list by its display text.
                CodesO.SortStyle = ValueListSortStyle.Ascending
                ProductsO.SortStyle = ValueListSortStyle.Ascending
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the lists, removes any ARTIKLI and SIFRE lists from the grid layout's collection,
    ''' and then assigns ProductsO and CodesO directly to the NAZIV and CODE columns.
    ''' DropDownValidate limits entry to items in the list. If CreateValueList took the tax branch,
    ''' these columns get whatever ProductsO and CodesO already held.
    ''' </summary>
    Public Sub LoadProductsValueList()
        Try
            Call CreateValueList()
            If Me.grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then
                Me.grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
            End If
            If Me.grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then
                Me.grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")
            End If
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = ColumnStyle.DropDownValidate
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = ProductsO

            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = ColumnStyle.DropDownValidate
            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = CodesO

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the entered values into m_Nalog. Returns False when the user code check is cancelled,
    ''' rejected, fails or throws, or when copying the values throws.
    ''' </summary>
    Public Function SetData() As Boolean
        ' The result starts as True, and every failed check sets it to False. Execution still goes
        ' on to copy the form values into m_Nalog, so m_Nalog is updated even when False is
        ' returned.
        SetData = True
        Try
            ' The creator is set only for new orders; in update mode USR_ID_CREATED is left as
            ' loaded.
            If m_mode = FormMode.Insert Then
                ' With the config flag on, the creator comes from a user code typed in a dialog.
                ' Cancelling that dialog returns False with no message.
                If varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE = True Then
                    Try
                        Dim myForm As New frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
                        If myForm.ShowDialog() = DialogResult.OK Then
                            Dim myDB As New DRATATO.frm_BASE_DB_Get
                            ' The user lookup runs inside the frm_BASE_DB_Get dialog. Its isOK,
                            ' ResObj and m_bw_ErrMess are read only after ShowDialog returns.
                            Call myDB.SetAction(DAL_DB_Main.m_Action.GET_USER_BY_CODE, myForm.CHOSED_VALUE.Trim)
                            myDB.ShowDialog()
                            If myDB.isOK = True Then
                                Dim myUser As BASE_User = CType(myDB.ResObj, BASE_User)
                                ' The found user becomes the creator only if they can log in and
                                ' are active. Each of the two failures shows its own message.
                                If myUser.CanUserLogin = True Then
                                    If myUser.USR_IS_ACTIVE = True Then
                                        m_Nalog.USR_ID_CREATED = myUser.ID
                                    Else
                                        MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        SetData = False
                                    End If
                                Else
                                    MessageBox.Show("Neispravna šifra!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    SetData = False
                                End If
                            Else
                                MessageBox.Show(myDB.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                SetData = False
                            End If
                            myDB.Dispose()
                        Else
                            SetData = False
                        End If
                        myForm.Dispose()
                    Catch ex As Exception
                        SetData = False
                    End Try
                Else
                    m_Nalog.USR_ID_CREATED = G_Korisnik_Logged.ID
                End If
            End If


            m_Nalog.DATE_PRIJEM = CDate(Me.dtDatePrijem.Value)
            m_Nalog.OPIS_KVARA = Me.txtOpis.Text
            m_Nalog.SN_OPIS_DG = Me.txtOpis_DG.Text
            m_Nalog.SN_OPIS_KON = Me.txtOpis_KON.Text
            m_Nalog.SN_OPIS_TH = Me.txtOpis_TH.Text
            m_Nalog.NAPOMENA = Me.txtNapomena.Text
            ' DataTable is a reference type, so dtImput points to the same table the grid is bound
            ' to.
            m_Nalog.dtImput = m_dtDataSource
            m_Nalog.NAPOMENA_INTERNA = Me.txtNapomena_INTERNA.Text

            ' Recalculate_DOC runs only after every value, including the line table, is in
            ' m_Nalog.
            Call Recalculate_DOC()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            SetData = False
        End Try
    End Function
End Class
