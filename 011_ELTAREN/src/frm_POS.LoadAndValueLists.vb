' Builds the point-of-sale form's item grid and the dropdown lists its cells pick from, and
' handles the form's opening and closing. On load, the form sets up tooltips and may queue edit
' mode on the add-row. It starts a background check for unsigned bills and resets the form's data.
' LoadProductsValueList calls CreateValueList first, so the tax, article, code and barcode lists
' exist before they are attached to grid columns. A local setting chooses one of two set-ups: only
' a tax dropdown, or full article dropdowns. Closing asks for confirmation unless m_mode is 2.
Imports System.Drawing.Printing
Imports BarcodeControl
Imports IzracunKamata
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Language
Imports DRATATO.Mod_Main

Partial Public Class frm_POS
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "Form events"

    Private Sub MyFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' In mode 2 the form closes at once, with no unsigned-bill check and no prompt.
        If m_mode = 2 Then Return
        CheckForUnsignedBills()
        ' Any answer other than OK, including closing the dialog, cancels the close and keeps the
        ' form open.
        If MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.OK Then
            e.Cancel = True
        End If
    End Sub

    Private Sub uctrlAccount_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadStaticStrings()
        If m_mode = 1 Or m_mode = 3 Then
            ' BeginInvoke posts the call to the grid's message queue, so edit mode starts only
            ' after Load has finished and the grid is bound.
            grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
        End If

        ' The unsigned-bill check runs on its own thread, and Load does not wait for it before
        ' clearing the form's data.
        Dim SignLostBillsThread As New Threading.Thread(AddressOf CheckForUnsignedBills)
        SignLostBillsThread.Start()

        btnPP.Visible = G_Postavke_LOCAL.USE_PP_OPTION
        btnMembership.Visible = G_LicenceStruct.IS_Clanarine_Registered

        ClearData()
    End Sub

#End Region

#Region "Public Sub"

    Public Sub SetPostavke()
        Try

        Catch ex As Exception

        End Try
    End Sub

    Public Sub LoadStaticStrings()
        Try
            ttInfo.SetToolTip(btnGridSettings, "Postavke vidljivih stupaca stavki")
            ttInfo.SetToolTip(btnDiscount, "Popust na sve stavke računa")
            ttInfo.SetToolTip(btnBillList, "Pregled zadnjeg računa")
            ttInfo.SetToolTip(btnPrint, "Postavke tipa printera za ispis maloprodajnog računa")
            ttInfo.SetToolTip(btnBlagajna, "Dnevni blagajnički izvještaj")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub LoadProductsValueList()
        Try
            CreateValueList()

            ' A band with no columns means the grid has never been bound, so a fresh data table is
            ' created only on that first load; later calls rebind the existing table.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_dtDataSource = CreateAccount_DataSource()
            End If

            Dim dvDataBind As New DataView(m_dtDataSource)

            ' Rows marked deleted stay in m_dtDataSource but are hidden from the grid by this
            ' view's filter.
            dvDataBind.RowFilter = "DELETED=FALSE"
            grdStavke.DataSource = dvDataBind

            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                ' Named lists with the same keys are removed from the layout, because the columns
                ' below are given the newly built list objects directly.
                If (grdStavke.DisplayLayout.ValueLists.Exists("PDV")) Then
                    grdStavke.DisplayLayout.ValueLists.Remove("PDV")
                End If

                ' DropDownValidate checks the typed text against the attached list items.
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate

                ' In this mode only the PDV column gets a list, and NAZIV, CODE and ART_BAR_KOD
                ' keep whatever they already had.
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").ValueList = TaxesO
            Else
                If (grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI")) Then
                    grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
                End If

                If (grdStavke.DisplayLayout.ValueLists.Exists("SIFRE")) Then
                    grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")
                End If

                If (grdStavke.DisplayLayout.ValueLists.Exists("PDV")) Then
                    grdStavke.DisplayLayout.ValueLists.Remove("PDV")
                End If

                If (grdStavke.DisplayLayout.ValueLists.Exists("ART_BAR_KOD")) Then
                    grdStavke.DisplayLayout.ValueLists.Remove("ART_BAR_KOD")
                End If

                grdStavke.DisplayLayout.Bands.Item(0).Columns.Item("NAZIV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands.Item(0).Columns.Item("NAZIV").ValueList = ProductsO

                grdStavke.DisplayLayout.Bands.Item(0).Columns.Item("CODE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands.Item(0).Columns.Item("CODE").ValueList = CodesO

                grdStavke.DisplayLayout.Bands(0).Columns("PDV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").ValueList = TaxesO

                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").ValueList = BarcodesO
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub CreateValueList()
        Try
            Dim iCnt As Integer

            ' Articles and tax groups are loaded into the globals only when still Nothing, so
            ' later calls reuse the cached tables and do not see database changes.
            If G_Articles Is Nothing Then
                Dim finData As New DAL_DB_FINANCE(G_ConString)
                G_Articles = finData.FIN_ARTIKLI_GetAll()
            End If

            If G_TaxGroups Is Nothing Then
                GetAllTaxes()
            End If

            ' With this setting only TaxesO is rebuilt, and ProductsO, CodesO and BarcodesO keep
            ' their earlier contents.
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                TaxesO = New Infragistics.Win.ValueList
                For iCnt = 0 To G_TaxGroups.Rows.Count - 1
                    ' Only tax groups flagged valid are offered, each keyed by a BASE_IMPUT
                    ' wrapping TAX_ID and shown by TAX_NAME.
                    If G_TaxGroups.Rows(iCnt)("TAX_IS_VALID") Then
                        TaxesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_TaxGroups.Rows(iCnt), "TAX_ID")),
                                                  G_TaxGroups.Rows(iCnt)("TAX_NAME"))
                    End If
                Next
            Else
                ProductsO = New Infragistics.Win.ValueList
                CodesO = New Infragistics.Win.ValueList
                BarcodesO = New Infragistics.Win.ValueList
                TaxesO = New Infragistics.Win.ValueList

                For iCnt = 0 To G_Articles.Rows.Count - 1
                    ' An article is listed only if it is active and is either goods or a service.
                    ' For example, an active service with an empty barcode goes into ProductsO and
                    ' CodesO but not BarcodesO.
                    If (G_Articles.Rows(iCnt)("ART_ACTIVE") And (GetValue(G_Articles.Rows(iCnt), "ART_IS_ROBA") Or
                                                                 GetValue(G_Articles.Rows(iCnt), "ART_IS_USLUGA"))) Then
                        ' Products, codes and barcodes all use the article's ART_ID as the data
                        ' value, so choosing a name, code or barcode resolves to the same article.
                        ProductsO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(iCnt), "ART_ID")),
                                                     G_Articles.Rows(iCnt)("ART_NAZIV"))
                        CodesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(iCnt), "ART_ID")),
                                                     G_Articles.Rows(iCnt)("ART_SIFRA"))
                        ' Articles with no barcode are skipped here, so BarcodesO can hold fewer
                        ' items than the other two lists.
                        If Not GetStringValue(G_Articles.Rows(iCnt), "ART_BAR_KOD") = "" Then
                            BarcodesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(iCnt), "ART_ID")),
                                                         GetStringValue(G_Articles.Rows(iCnt), "ART_BAR_KOD"))
                        End If
                    End If

                Next

                For iCnt = 0 To G_TaxGroups.Rows.Count - 1
                    If G_TaxGroups.Rows(iCnt)("TAX_IS_VALID") Then
                        TaxesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_TaxGroups.Rows(iCnt), "TAX_ID")),
                                                  G_TaxGroups.Rows(iCnt)("TAX_NAME"))
                    End If
                Next

                ' The three article lists are sorted by display text, while TaxesO keeps the tax
                ' table's row order.
                CodesO.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                ProductsO.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                BarcodesO.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

End Class
