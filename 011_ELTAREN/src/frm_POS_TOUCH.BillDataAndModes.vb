' Builds the lookup lists that the bill grid uses for articles, codes, barcodes and tax groups,
' and switches the form between new, edit and read-only modes. It also checks and copies user,
' totals, dates and store onto the bill before it is closed. SetMode drives the start of work: in
' add mode it rebuilds and binds the lists through LoadProductsValueList, which calls
' CreateValueList, starts a fresh FIN_Bill, empties the row table and then recalculates.
' CheckBillType and Recalculate_Bill keep the bill type (MP or VP) in line with the company and
' margin flags and call the matching recalculation. All of these share m_Bill, m_dtDataSource,
' grdStavke and the amount fields.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Partial Public Class frm_POS_TOUCH
    Inherits System.Windows.Forms.Form

    ' Amounts...

#Region "LOCAL : CONTROL OPERATIONS"

    ''' <summary>
    ''' Article and tax tables are fetched only while their globals are Nothing, so later calls
    ''' reuse the tables already loaded.
    ''' </summary>
    Public Sub CreateValueList()
        Try
            ' ARTICLES
            If G_Articles Is Nothing Then
                Dim dbf As New DAL_DB_FINANCE(G_ConString)
                G_Articles = dbf.FIN_ARTIKLI_GetAll()
            End If

            ' PDV
            If G_TaxGroups Is Nothing Then
                ' The loops below read G_TaxGroups.Rows directly, so they rely on this call having
                ' filled it.
                GetAllTaxes()
            End If

            ' With this setting on, only TaxesO is rebuilt and the other three lists keep whatever
            ' they held before; LoadProductsValueList takes the same branch and binds only the PDV
            ' column.
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                ' NE KORISTI SEE ARTIKLE - samo PDV list
                TaxesO = New ValueList()
                For i As Integer = 0 To G_TaxGroups.Rows.Count - 1
                    If G_TaxGroups.Rows(i).Item("TAX_IS_VALID") Then
                        Dim ib As New BASE_IMPUT(CInt(GetValue(G_TaxGroups.Rows(i), "TAX_ID")))
                        TaxesO.ValueListItems.Add(ib, G_TaxGroups.Rows(i).Item("TAX_NAME"))
                    End If
                Next
                Exit Sub
            End If

            ' The lists are recreated on each call, so items never pile up across calls.
            ProductsO = New ValueList()
            CodesO = New ValueList()
            BarcodesO = New ValueList()
            TaxesO = New ValueList()

            For i As Integer = 0 To G_Articles.Rows.Count - 1
                ' Only active articles flagged as goods or services are listed. Each list gets its
                ' own BASE_IMPUT holding ART_ID, so a name, code or barcode all resolve to the
                ' same article id.
                If G_Articles.Rows(i).Item("ART_ACTIVE") And (GetValue(G_Articles.Rows(i), "ART_IS_ROBA") Or GetValue(G_Articles.Rows(i), "ART_IS_USLUGA")) Then
                    Dim ib As New BASE_IMPUT(CInt(GetValue(G_Articles.Rows(i), "ART_ID")))
                    ProductsO.ValueListItems.Add(ib, G_Articles.Rows(i).Item("ART_NAZIV"))
                    ib = New BASE_IMPUT(CInt(GetValue(G_Articles.Rows(i), "ART_ID")))
                    CodesO.ValueListItems.Add(ib, G_Articles.Rows(i).Item("ART_SIFRA"))

                    ' Articles with an empty barcode are left out, so BarcodesO can hold fewer
                    ' items than ProductsO and CodesO.
                    If GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD") <> "" Then
                        ib = New BASE_IMPUT(CInt(GetValue(G_Articles.Rows(i), "ART_ID")))
                        BarcodesO.ValueListItems.Add(ib, GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD"))
                    End If
                End If
            Next

            ' Only tax groups flagged TAX_IS_VALID are added; TaxesO gets no sort style below, so
            ' it keeps table order.
            For i As Integer = 0 To G_TaxGroups.Rows.Count - 1
                If G_TaxGroups.Rows(i).Item("TAX_IS_VALID") Then
                    Dim ib As New BASE_IMPUT(CInt(GetValue(G_TaxGroups.Rows(i), "TAX_ID")))
                    TaxesO.ValueListItems.Add(ib, G_TaxGroups.Rows(i).Item("TAX_NAME"))
                End If
            Next

            CodesO.SortStyle = ValueListSortStyle.Ascending
            ProductsO.SortStyle = ValueListSortStyle.Ascending
            BarcodesO.SortStyle = ValueListSortStyle.Ascending

        Catch ex As Exception
            ' Errors are only shown, so the lists may be left partly built.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The row table is created only when band 0 has no columns yet, that is, before the grid has
    ''' any layout.
    ''' </summary>
    Public Sub LoadProductsValueList()
        Try
            CreateValueList()
            ' Load Grid
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_dtDataSource = CreateAccount_DataSource()
            End If

            ' The grid shows a view filtered to undeleted rows, while rows marked DELETED stay in
            ' m_dtDataSource, which SetData hands to m_Bill.dtImput.
            Dim dwv As New DataView(m_dtDataSource)
            dwv.RowFilter = "DELETED=FALSE"
            grdStavke.DataSource = dwv

            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                ' Any layout list with this name is removed before the column's ValueList is set
                ' directly to the freshly built object.
                If grdStavke.DisplayLayout.ValueLists.Exists("PDV") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("PDV")
                End If
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").Style = ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").ValueList = TaxesO
                Exit Sub
            End If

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

            ' DropDownValidate limits what is entered in the cell to items of the list bound to
            ' it.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = ProductsO

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = CodesO

            grdStavke.DisplayLayout.Bands(0).Columns("PDV").Style = ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("PDV").ValueList = TaxesO

            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Style = ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").ValueList = BarcodesO

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Returns True unless a check fails. Most failures set False and carry on, so later messages
    ''' can still appear and later fields are still written; only the Exit For statements in the row
    ''' loop stop early.
    ''' </summary>
    Public Function SetData() As Boolean
        ' Set Bill data
        SetData = True
        Try
            ' Korisnici
            If varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE Then
                Try
                    Dim frmH As New frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
                    If frmH.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Dim f As New DRATATO.frm_BASE_DB_Get
                        f.SetAction(123, frmH.CHOSED_VALUE.Trim)
                        f.ShowDialog()
                        If f.isOK Then
                            m_User = CType(f.ResObj, BASE_User)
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
                            MessageBox.Show(f.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            SetData = False
                        End If
                        f.Dispose()
                    Else
                        SetData = False
                    End If
                    frmH.Dispose()
                Catch ex As Exception
                    SetData = False
                End Try
            Else
                ' Without authentication the logged-in user is both the invoicing and the creating
                ' user.
                m_User = G_Korisnik_Logged
                m_Bill.USR_ID_FACTURED = G_Korisnik_Logged.ID
                m_Bill.USR_ID_CREATED = G_Korisnik_Logged.ID
            End If

            ' All four dates get the current moment.
            m_Bill.DATE_CREATED = Now
            m_Bill.DATE_DOCUMENT = Now
            m_Bill.DATE_VALUTA = Now
            m_Bill.DATE_DELIVERED = Now

            m_Bill.dtImput = m_dtDataSource

            m_Bill.PDV = dPDV
            m_Bill.PNP = dPNP
            ' PRICE is the net amount: with dTotal 125, dPDV 25 and the other amounts 0, PRICE is
            ' 100. Fisk_total keeps the gross total rounded to two decimals.
            m_Bill.PRICE = dTotal - dPDV - dPNP - dPN - m_Bill.PP_IZNOS
            m_Bill.Fisk_total = RoundDecimal(dTotal, 2)
            m_Bill.PN_IZNOS = dPN

            ' The default business process is set only for documents dated on or after
            ' G_DATE_FISKAL2 that have a company and payment sign "T".
            If m_Bill.DATE_DOCUMENT >= G_DATE_FISKAL2 And m_Bill.COMPANY_ID > 0 And m_Bill.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
                m_Bill.BL_FISK2_PROCES = G_Postavke_LOCAL.FIN_ERACUN_DEFAULT_POSLOVNI_PROCES
            End If

            ' Set Store...
            If varConfig_FISKALIZACIJA.SKLADISTE_MP_ID = 0 Then
                ' A missing retail store returns False, but the store id (zero) is still assigned
                ' below.
                MessageBox.Show("Nije postavljeno maloprodajno skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                SetData = False
            End If
            m_Bill.SKLADISTE_ID = varConfig_FISKALIZACIJA.SKLADISTE_MP_ID

            ' Check artical settings...
            Dim bDel As Boolean, lArtID As Integer
            ' Rows without an article (ARTIKAL_ID of zero or less) are skipped.
            For i As Integer = 0 To grdStavke.Rows.Count - 1
                bDel = GetValue(grdStavke.Rows(i), "DELETED")
                lArtID = GetValue(grdStavke.Rows(i), "ARTIKAL_ID")
                If Not bDel And lArtID > 0 Then
                    ' Answering Yes stops the checks and opens special tax entry through
                    ' btnPP_Click; answering No continues with the remaining checks.
                    If GetValue(grdStavke.Rows(i), "HAVE_PP") And m_Bill.PP_IZNOS = 0 Then
                        If MessageBox.Show("Postiji artikli na koje bi trebalo obračunati posebni porez." & vbNewLine &
                                        "Želite li prekinuti opciju zaključivanja računa i unjeti posebni porez na motorna vozila?", "Uplit",
                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            SetData = False
                            btnPP_Click(Nothing, Nothing)
                            Exit For
                        End If
                    End If

                    ' The first row with an empty description stops the loop, so only that row is
                    ' reported and selected.
                    If grdStavke.Rows(i).Cells("OPIS").Value.ToString.Trim.Length = 0 Then
                        MessageBox.Show("Obavezan upis polja polja 'Opis'!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        grdStavke.Rows(i).Cells("OPIS").Selected = True
                        SetData = False
                        Exit For
                    End If

                    ' The barcode is required only when this database setting is on.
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

            ' The default margin text is appended only when it is not already there, so closing
            ' again does not repeat it. With an empty description the result is a newline plus the
            ' text, and Trim leaves just the text.
            If m_Bill.BL_IS_PP_MARZA Then
                If m_Bill.DESCRIPTION Is Nothing Then
                    m_Bill.DESCRIPTION = G_Postavke_DB.SYS_PP_MARZA_DEFAULT_DESC
                Else
                    If m_Bill.DESCRIPTION.IndexOf(G_Postavke_DB.SYS_PP_MARZA_DEFAULT_DESC) = -1 Then
                        m_Bill.DESCRIPTION = m_Bill.DESCRIPTION & vbNewLine & G_Postavke_DB.SYS_PP_MARZA_DEFAULT_DESC
                        m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Trim
                    End If
                End If
            End If

            ' check description...
            If m_Bill.SetExeptionsDescriptions() Then
            End If

            ' 20210903 : Check Company
            If m_Bill.COMPANY_ID > 0 Then
                ' With FIN_BILL_COMPANY_CHECK on, CheckCompanyData writes its message into scheck,
                ' and the company detail form is opened after the message.
                Dim scheck As String = ""
                Dim m_comp As New BASE_Company(m_Bill.COMPANY_ID, "")
                If G_Postavke_DB.FIN_BILL_COMPANY_CHECK Then
                    If Not CheckCompanyData(scheck, m_comp) Then
                        MessageBox.Show(scheck, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ShowCompanyDetail(m_Bill.COMPANY_ID)
                        SetData = False
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any exception shows the message and returns False.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            SetData = False
        End Try
    End Function

    ''' <summary>
    ''' Resets only the VAT and total labels.
    ''' </summary>
    Public Sub ClearControls()
        lblPDV.Text = "0"
        lblTotal.Text = "0"
    End Sub

    ''' <summary>
    ''' m_mode is stored before the Try, so it keeps the new value even if loading fails.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        Me.m_mode = mode
        Try
            If mode = ENUM_GUI_MODES.ADD_NEW Then
                LoadProductsValueList()
                ClearControls()

                ' A new bill starts as a retail bill with the configured document kind;
                ' CheckBillType can switch it later.
                m_Bill = New FIN_Bill()

                m_Bill.BS_ID = G_Postavke_DB.BILL_VRSTA_ID
                m_Bill.BILL_TYPE_ID = BILL_PP_ENUM.ENUM_BILL_MP

                ' Covers the case where LoadProductsValueList left no table. Clearing rows on the
                ' table the grid view wraps also empties the grid.
                If m_dtDataSource Is Nothing Then
                    m_dtDataSource = CreateAccount_DataSource()
                    Dim dwv As New DataView(m_dtDataSource)
                    dwv.RowFilter = "DELETED=FALSE"
                    grdStavke.DataSource = dwv
                End If

                m_dtDataSource.Rows.Clear()

                SetGUI_EditMode()

            ElseIf mode = ENUM_GUI_MODES.EDIT_OLD Then
                ' MODIFY
                SetGUI_EditMode()
            ElseIf mode = ENUM_GUI_MODES.READ_ONLY Then
                ' Read-only mode reloads the lists but keeps the current bill and rows.
                Me.LoadProductsValueList()

                Me.SetGUI_ReadOnlyMode()

            End If

            ' Appearance and recalculation run in every mode, including a mode value that matches
            ' no branch.
            SetDataGridAppearence()

            ' VP or MP
            Recalculate_Bill()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub 'SetMode

    ''' <summary>
    ''' Has no body, so read-only mode changes no controls.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
    End Sub 'SetGUI_ReadOnlyMode

    ''' <summary>
    ''' Moves grid focus on by one tab stop and enables the Cancel menu item.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        grdStavke.PerformAction(UltraGridAction.NextCellByTab)
        CancelToolStripMenuItem.Enabled = True
    End Sub 'SetGUI_EditMode

    ''' <summary>
    ''' A bill with a company that is not a margin bill becomes VP, unless FIN_NO_VP_IN_MP forces
    ''' MP; any other bill becomes MP. Recalculation runs only when the type actually changes, and
    ''' types other than MP or VP are left as they are. For example, company 5, no margin, setting
    ''' off and type MP gives type VP and a VP recalculation.
    ''' </summary>
    Public Sub CheckBillType()
        ' set BILL_TYPE
        Try
            If m_Bill.COMPANY_ID > 0 And Not m_Bill.BL_IS_PP_MARZA Then
                If G_Postavke_DB.FIN_NO_VP_IN_MP Then
                    ' MP
                    If m_Bill.BILL_TYPE_ID = BILL_PP_ENUM.ENUM_BILL_VP Then
                        m_Bill.BILL_TYPE_ID = BILL_PP_ENUM.ENUM_BILL_MP
                        Recalculate_Bill()
                    End If
                Else
                    ' VP
                    If m_Bill.BILL_TYPE_ID = BILL_PP_ENUM.ENUM_BILL_MP Then
                        m_Bill.BILL_TYPE_ID = BILL_PP_ENUM.ENUM_BILL_VP
                        Recalculate_Bill()
                    End If
                End If
            Else
                ' MP
                If m_Bill.BILL_TYPE_ID = BILL_PP_ENUM.ENUM_BILL_VP Then
                    m_Bill.BILL_TYPE_ID = BILL_PP_ENUM.ENUM_BILL_MP
                    Recalculate_Bill()
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Retail bills, retail estimates and all margin bills go through the MP recalculation,
    ''' whatever their type, and wholesale bills through VP. Any other type is forced to MP, a "?"
    ''' message is shown, and the method calls itself once, which then takes the MP branch.
    ''' </summary>
    Public Sub Recalculate_Bill()
        Try
            If m_Bill.BILL_TYPE_ID = BILL_PP_ENUM.ENUM_BILL_MP Or m_Bill.BILL_TYPE_ID = BILL_PP_ENUM.ENUM_ESTIMATE_MP Or m_Bill.BL_IS_PP_MARZA Then
                Recalculate_Bill_MP()
            ElseIf m_Bill.BILL_TYPE_ID = BILL_PP_ENUM.ENUM_BILL_VP Then
                Recalculate_Bill_VP()
            Else
                m_Bill.BILL_TYPE_ID = BILL_PP_ENUM.ENUM_BILL_MP
                SHOW_EXCEPTION_MESSAGE("?")
                Recalculate_Bill()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
