' Builds the drop-down lookup lists for the bill item grid and binds the grid to a view that hides
' deleted rows. It also checks and fills the bill before it is closed, and switches the form
' between modes. SetMode(3) starts a new bill: it loads the lists, creates a FIN_Bill of type 7,
' empties the item table and recalculates. CheckBillType moves the bill between types 7 and 11
' based on the company and a setting, and Recalculate_Bill picks the calculation for the current
' type. SetData copies the totals held in the form fields dTotal, dPDV, dPNP and dPN into m_Bill,
' so those fields must be current before it is called. Errors are shown through
' SHOW_EXCEPTION_MESSAGE and not rethrown.
Imports DRATATO.MOD_MAIN
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.clsWebServerFunctions
Imports DRATATO.frm_Insert_Touch_keyboard_number
Imports DRATATO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid


Partial Public Class frm_POS_TOUCH_VERTIKAL
    Inherits System.Windows.Forms.Form


#Region "Public functions"
    ''' <summary>
    ''' The shared G_Articles and G_TaxGroups tables are loaded only when they are Nothing, so later
    ''' calls reuse them. Each list item pairs a BASE_IMPUT that wraps the row ID with the text
    ''' shown in the cell.
    ''' </summary>
    Public Sub CreateValueList()
        Try


            If G_Articles Is Nothing Then
                Dim DaoArticle As New DAL_DB_FINANCE(G_ConString)
                G_Articles = DaoArticle.FIN_ARTIKLI_GetAll()
            End If
            If G_TaxGroups Is Nothing Then GetAllTaxes()
            ' With this setting on, only TaxesO is rebuilt, and ProductsO, CodesO and BarcodesO
            ' keep whatever they held before.
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                TaxesO = New ValueList
                For i As Integer = 0 To G_TaxGroups.Rows.Count - 1
                    If G_TaxGroups.Rows(i)("TAX_IS_VALID") Then TaxesO.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_TaxGroups.Rows(i), "TAX_ID"))), G_TaxGroups.Rows(i)("TAX_NAME"))
                Next
            Else
                ProductsO = New ValueList
                CodesO = New ValueList
                BarcodesO = New ValueList
                TaxesO = New ValueList
                For i As Integer = 0 To G_Articles.Rows.Count - 1
                    ' Only active rows that are flagged ART_IS_ROBA or ART_IS_USLUGA get into the
                    ' lists. Every other row is left out of all three article lists.
                    If G_Articles.Rows(i)("ART_ACTIVE") And _
                    (GetValue(G_Articles.Rows(i), "ART_IS_ROBA") Or GetValue(G_Articles.Rows(i), "ART_IS_USLUGA")) Then
                        ProductsO.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_Articles.Rows(i), "ART_ID"))), G_Articles.Rows(i)("ART_NAZIV"))
                        CodesO.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_Articles.Rows(i), "ART_ID"))), G_Articles.Rows(i)("ART_SIFRA"))
                        ' An article with an empty barcode is still listed by name and code, but
                        ' it gets no entry in BarcodesO, so that list holds no blank items.
                        If (mod_Global.GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD") <> "") Then BarcodesO.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_Articles.Rows(i), "ART_ID"))), mod_Global.GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD"))
                    End If
                Next
                For i As Integer = 0 To G_TaxGroups.Rows.Count - 1
                    If G_TaxGroups.Rows(i)("TAX_IS_VALID") Then TaxesO.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_TaxGroups.Rows(i), "TAX_ID"))), G_TaxGroups.Rows(i)("TAX_NAME"))
                Next
                ' TaxesO is not sorted and keeps the order of the tax table.
                CodesO.SortStyle = ValueListSortStyle.Ascending
                ProductsO.SortStyle = ValueListSortStyle.Ascending
                BarcodesO.SortStyle = ValueListSortStyle.Ascending
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The lists are rebuilt on every call. The item table is created only when the grid has no
    ''' columns yet, which happens on the first bind.
    ''' </summary>
    Public Sub LoadProductsValueList()
        Try
            CreateValueList()
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then m_dtDataSource = CreateAccount_DataSource()

            Dim dv As DataView = New DataView(m_dtDataSource)
            ' Rows flagged DELETED stay in m_dtDataSource but are hidden from the grid. SetData
            ' also skips such rows.
            dv.RowFilter = "DELETED=FALSE"
            grdStavke.DataSource = dv
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                ' The Exists check comes before Remove so that removing a list that is not there
                ' raises no error. The new list objects are assigned straight to the columns.
                If grdStavke.DisplayLayout.ValueLists.Exists("PDV") Then grdStavke.DisplayLayout.ValueLists.Remove("PDV")

                ' DropDownValidate limits the cell to values found in the assigned list.
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").Style = ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").ValueList = TaxesO
            Else
                If grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
                If grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")
                If grdStavke.DisplayLayout.ValueLists.Exists("PDV") Then grdStavke.DisplayLayout.ValueLists.Remove("PDV")
                If grdStavke.DisplayLayout.ValueLists.Exists("ART_BAR_KOD") Then grdStavke.DisplayLayout.ValueLists.Remove("ART_BAR_KOD")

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
    ''' A failed check sets the result to False, but the function keeps going. The later checks may
    ''' still show their own messages, and the bill fields are still written. Only the item loop
    ''' stops at its first failure.
    ''' </summary>
    Public Function SetData() As Boolean
        SetData = True
        Try


            ' When login is required at close, the code code reads a code from the keypad and
            ' passes it to frm_BASE_DB_Get with action 123. The user found must be able to log in,
            ' be active and have the right to administer bills. That user is then recorded as both
            ' the creating and the invoicing user.
            If varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE Then
                Try
                    Dim frm As New frm_Insert_Touch_keyboard_number
                    frm.SetData(-1, "Unesite šifru korisnika", True, True)
                    If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Dim users_select As New DRATATO.frm_BASE_DB_Get
                        users_select.SetAction(123, frm.keyboard_Value)
                        users_select.ShowDialog()
                        If users_select.isOK Then
                            m_User = CType(users_select.ResObj, BASE_User)
                            If m_User.CanUserLogin Then
                                If m_User.USR_IS_ACTIVE Then
                                    If m_User.USR_CAN_ADMINISTRATE_BILLS Then
                                        m_Bill.USR_ID_FACTURED = m_User.ID
                                        m_Bill.USR_ID_CREATED = m_User.ID
                                    Else
                                        MessageBox.Show("Korisnik nema pravo administracije računa!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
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
                            MessageBox.Show(users_select.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            SetData = False
                        End If
                        users_select.Dispose()
                    Else
                        ' If the keypad dialog is cancelled, the result is False and no message is
                        ' shown.
                        SetData = False
                    End If
                    frm.Dispose()
                Catch ex As Exception
                    ' Any exception during login sets False without showing a message.
                    SetData = False
                End Try
            Else
                ' With no login at close, the logged-in user becomes the creating and invoicing
                ' user.
                m_User = G_Korisnik_Logged
                m_Bill.USR_ID_FACTURED = G_Korisnik_Logged.ID
                m_Bill.USR_ID_CREATED = G_Korisnik_Logged.ID
            End If

            ' The four dates are each taken from the current time.
            m_Bill.DATE_CREATED = Now
            m_Bill.DATE_DOCUMENT = Now
            m_Bill.DATE_VALUTA = Now
            m_Bill.DATE_DELIVERED = Now

            m_Bill.dtImput = m_dtDataSource
            m_Bill.PDV = dPDV
            m_Bill.PNP = dPNP
            ' PRICE is the net amount left after VAT, PNP, PN and PP_IZNOS are taken from the
            ' total. For example, dTotal 125 with dPDV 25 and the rest 0 gives a PRICE of 100.
            ' Fisk_total keeps the gross total, rounded to 2 decimals.
            m_Bill.PRICE = dTotal - dPDV - dPNP - dPN - m_Bill.PP_IZNOS
            m_Bill.Fisk_total = CDbl(RoundDecimal(dTotal, 2))
            m_Bill.PN_IZNOS = dPN

            ' DATE_DOCUMENT was just set to Now, so the date check really tests whether the
            ' current time is on or after G_DATE_FISKAL2. The process is also set only when a
            ' company is chosen and the fiscal payment sign is "T".
            If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" Then m_Bill.BL_FISK2_PROCES = G_Postavke_LOCAL.FIN_ERACUN_DEFAULT_POSLOVNI_PROCES


            ' A missing warehouse makes the result False, but ID 0 is still assigned below and the
            ' item checks still run.
            If varConfig_FISKALIZACIJA.SKLADISTE_MP_ID = 0 Then
                MessageBox.Show("Nije postavljeno maloprodajno skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                SetData = False
            End If

            m_Bill.SKLADISTE_ID = varConfig_FISKALIZACIJA.SKLADISTE_MP_ID

            For i As Integer = 0 To grdStavke.Rows.Count - 1
                Dim bDeleted As Boolean
                bDeleted = GetValue(grdStavke.Rows(i), "DELETED")
                Dim iART_ID As Integer = GetValue(grdStavke.Rows(i), "ARTIKAL_ID")
                ' Rows that are flagged deleted, or that have no article (ID 0 or less), are not
                ' checked.
                If bDeleted = False And iART_ID > 0 Then
                    ' The user is asked only when a row needs PP and the bill has no PP amount
                    ' yet. Answering Yes aborts the close and opens the PP entry through
                    ' btnPP_Click. Answering No lets the checks go on.
                    If GetValue(grdStavke.Rows(i), "HAVE_PP") And m_Bill.PP_IZNOS = 0 Then
                        If MessageBox.Show("Postiji artikli na koje bi trebalo obračunati posebni porez." & vbNewLine & _
                                                "Želite li prekinuti opciju zaključivanja računa i unjeti posebni porez na motorna vozila?", _
                                "Uplit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            SetData = False
                            btnPP_Click(Nothing, Nothing)
                            Exit For
                        End If
                    End If
                    ' The first row with an empty or whitespace-only OPIS stops the loop and
                    ' selects that cell.
                    If grdStavke.Rows(i).Cells("OPIS").Value.ToString.Trim.Length = 0 Then
                        MessageBox.Show("Obavezan upis polja polja 'Opis'!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        grdStavke.Rows(i).Cells("OPIS").Selected = True
                        SetData = False
                        Exit For
                    End If
                    ' A barcode is required per row only when the database setting
                    ' FIN_CHECK_BARCODE_ON_BILL_INSERT is on.
                    If G_Postavke_DB.FIN_CHECK_BARCODE_ON_BILL_INSERT Then
                        If grdStavke.Rows(i).Cells("ART_BAR_KOD").Value.ToString.Trim = "" Then
                            MessageBox.Show("Nije upisan bar kod za artikal!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            grdStavke.Rows(i).Selected = True
                            grdStavke.Focus()
                            SetData = False
                            Exit For
                        End If
                    End If
                End If
            Next
            ' The default text is added only once, because IndexOf returns -1 when it is missing.
            ' Trim drops the leading line break when DESCRIPTION was an empty string. For example,
            ' "" becomes the default text alone.
            If m_Bill.BL_IS_PP_MARZA Then
                If m_Bill.DESCRIPTION Is Nothing Then
                    m_Bill.DESCRIPTION = G_Postavke_DB.SYS_PP_MARZA_DEFAULT_DESC
                ElseIf m_Bill.DESCRIPTION.IndexOf(G_Postavke_DB.SYS_PP_MARZA_DEFAULT_DESC) = -1 Then
                    m_Bill.DESCRIPTION += vbNewLine & G_Postavke_DB.SYS_PP_MARZA_DEFAULT_DESC
                    m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Trim
                End If
            End If

            ' The Boolean that SetExeptionsDescriptions returns has no effect here.
            If m_Bill.SetExeptionsDescriptions() Then

            End If
            If m_Bill.COMPANY_ID > 0 Then
                Dim sMessage As String = ""
                Dim cTmp As New BASE_Company(m_Bill.COMPANY_ID, "")
                ' If the company data fail CheckCompanyData, the message is shown and the company
                ' detail is opened so the user can complete it.
                If G_Postavke_DB.FIN_BILL_COMPANY_CHECK Then
                    If Not CheckCompanyData(sMessage, cTmp) Then
                        MessageBox.Show(sMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ShowCompanyDetail(m_Bill.COMPANY_ID)
                        SetData = False
                    End If
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            SetData = False
        End Try


    End Function

    ''' <summary>
    ''' Only the VAT and total labels are reset to 0.
    ''' </summary>
    Public Sub ClearControls()
        lblPDV.Text = CStr(0)
        lblTotal.Text = CStr(0)
    End Sub

    ''' <summary>
    ''' Mode 3 starts a new bill, 1 enables editing and 2 shows the bill read-only. Any other value
    ''' only reformats the grid and recalculates. Modes 1 and 2 expect m_Bill to be set already; if
    ''' it is Nothing, the Catch reports the exception.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        m_mode = mode

        Try
            If mode = 3 Then

                LoadProductsValueList()

                ClearControls()
                ' Every new bill starts as type 7, with BS_ID taken from the database settings.
                ' CheckBillType can change the type later.
                m_Bill = New FIN_Bill
                m_Bill.BS_ID = G_Postavke_DB.BILL_VRSTA_ID
                m_Bill.BILL_TYPE_ID = 7
                ' This covers the case where LoadProductsValueList did not create the table
                ' because the grid already had columns.
                If m_dtDataSource Is Nothing Then
                    m_dtDataSource = CreateAccount_DataSource()
                    Dim dv As DataView = New DataView(m_dtDataSource)
                    dv.RowFilter = "DELETED=FALSE"
                    grdStavke.DataSource = dv
                End If

                ' Rows.Clear removes the rows outright instead of flagging them DELETED, so the
                ' previous bill's items are gone.
                m_dtDataSource.Rows.Clear()
                SetGUI_EditMode()

            ElseIf mode = 1 Then
                SetGUI_EditMode()
            ElseIf mode = 2 Then
                LoadProductsValueList()
                SetGUI_ReadOnlyMode()
            End If
            ' Formatting and recalculation run for every mode.
            SetDataGridAppearence()
            Recalculate_Bill()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Public Sub SetGUI_ReadOnlyMode()



    End Sub

    ''' <summary>
    ''' Puts the grid's active cell into edit mode and enables Cancel.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        grdStavke.PerformAction(UltraGridAction.EnterEditMode)
        CancelToolStripMenuItem.Enabled = True

    End Sub

    ''' <summary>
    ''' When a company is set and the bill is not BL_IS_PP_MARZA, the setting FIN_NO_VP_IN_MP forces
    ''' type 7; otherwise the type becomes 11. Without a company, or for a BL_IS_PP_MARZA bill, type
    ''' 11 goes back to 7. The bill is recalculated only when the type actually changes. For
    ''' example, with COMPANY_ID 5, the setting off and type 7, the type becomes 11 and
    ''' Recalculate_Bill runs. Types other than 7 and 11 are left as they are.
    ''' </summary>
    Public Sub CheckBillType()
        Try
            If m_Bill.COMPANY_ID > 0 And Not m_Bill.BL_IS_PP_MARZA Then
                If G_Postavke_DB.FIN_NO_VP_IN_MP Then
                    If m_Bill.BILL_TYPE_ID = 11 Then
                        m_Bill.BILL_TYPE_ID = 7
                        Recalculate_Bill()
                    End If
                Else
                    If m_Bill.BILL_TYPE_ID = 7 Then
                        m_Bill.BILL_TYPE_ID = 11
                        Recalculate_Bill()
                    End If
                End If
            Else
                If m_Bill.BILL_TYPE_ID = 11 Then
                    m_Bill.BILL_TYPE_ID = 7
                    Recalculate_Bill()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
 
    End Sub

    ''' <summary>
    ''' Types 7 and 8, and any BL_IS_PP_MARZA bill, use Recalculate_Bill_MP, and type 11 uses
    ''' Recalculate_Bill_VP. Any other type is reset to 7, a "?" message is shown, and the method
    ''' calls itself once; that call ends because type 7 takes the first branch.
    ''' </summary>
    Public Sub Recalculate_Bill()

        Try
            If m_Bill.BILL_TYPE_ID = 7 Or _
            m_Bill.BILL_TYPE_ID = 8 Or _
            m_Bill.BL_IS_PP_MARZA Then
                Recalculate_Bill_MP()

            ElseIf m_Bill.BILL_TYPE_ID = 11 Then
                Recalculate_Bill_VP()
            Else
                m_Bill.BILL_TYPE_ID = 7
                SHOW_EXCEPTION_MESSAGE("?")
                Recalculate_Bill()
            End If
            ' After each recalculation that succeeds, focus goes back to the search box.
            Me.ActiveControl = txtSearch
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
 
    End Sub

#End Region

End Class
