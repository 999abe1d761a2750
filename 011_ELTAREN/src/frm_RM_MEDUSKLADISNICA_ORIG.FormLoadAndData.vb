' Handles loading, display and article entry for an inter-warehouse transfer document form.
' LoadData copies an RM_Document's header into labels and its item and dependent-cost rows into
' m_ds_Stavke and m_ds_ZavisniTroskovi, then calls Recalculate_Document_Data. AddArticle appends a
' grid row when the article list raises ArticleChosed, and also recalculates. CreateValueList and
' CreateMaterialValueList build dropdown lists from the global tables G_Articles and G_Materials,
' loading each from the database only when it is still Nothing. m_mode is the shared state:
' LoadData sets it to 2, and form load and closing both check it.
Imports DRATATO
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Language
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global_STATIC_COLUMN
Imports DRATATO.mod_WSXML_Interface
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_RM_MEDUSKLADISNICA_ORIG
    Inherits System.Windows.Forms.Form

    'RESULT lista

    ''' <summary>
    ''' Handles a choice made in the article list. Any failure here is shown as a message.
    ''' </summary>
    Public Sub AddArticle(ByVal iID As Integer, dCount As Double) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try


            ' Commits any half-edited cell first, so its value reaches the data source before a
            ' new row is added and the totals are recalculated.
            grdStavke.PerformAction(UltraGridAction.CommitRowIfCellChangesExist)

            Dim myArticle As New FIN_Artical(iID, m_DODUMENT.SKLADISTE_ID)

            ' AddNew works only while the band allows new rows. If it is not already set to a
            ' fixed add row, the setting is switched on just for this one call.
            If grdStavke.DisplayLayout.Override.AllowAddNew <> Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop Then
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
                Try
                    SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, myArticle, False, False, dCount)
                Finally
                    ' The Finally block resets AllowAddNew to No even if SetRow throws. This holds
                    ' whatever the setting was before the call, so the grid is left with manual
                    ' adding switched off.
                    grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
                End Try
            Else
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, myArticle, False, False, dCount)
            End If

            ' Flags the row as changed by the user, so UpdateData commits it to the bound table
            ' like a typed-in row.
            grdStavke.Rows.AddRowModifiedByUser = True
            grdStavke.UpdateData()

            ' Runs after UpdateData so that the document totals include the new row.
            Recalculate_Document_Data()

            grdStavke.Focus()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Mode 2 is the one LoadData sets. In any other mode, closing asks for confirmation first,
        ' and anything but OK cancels the close.
        If m_mode <> 2 Then
            Dim iret As Windows.Forms.DialogResult = MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If iret <> Windows.Forms.DialogResult.OK Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub uctrlAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadStaticStrings()
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle1)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle3)
        SET_GUI_TITLE_SMALL(lblTitle4)

        SET_GUI_LABEL_VALUE(lblUserCreated, False)
        SET_GUI_LABEL_VALUE(lblDateCreated, False)

        SET_GUI_LABEL_VALUE(lblSKLADISTE_IZLAZ, False)
        SET_GUI_LABEL_VALUE(lblSKLADISTE_ULAZ, False)

        SET_GUI_LABEL_VALUE(lblDocLabel, False)
        SET_GUI_LABEL_LINK(lblStornedDocument, False)
        SET_GUI_LABEL_LINK(lblStornedByDocument, False)
        SET_GUI_LABEL_LINK(lblSN, False)
        ' When no Swing export target is configured locally, its export button is hidden.
        If G_Postavke_LOCAL.EXTERN_SWING = "" Then
            btnIzvozSwing.Visible = False
        End If
        ' In modes 1 and 3 the cursor goes to the add row. BeginInvoke queues this until the Load
        ' handler has finished, so the grid is shown and able to take focus.
        If m_mode = 1 Or m_mode = 3 Then
            Me.grdStavke.BeginInvoke(New Windows.Forms.MethodInvoker(AddressOf EnterEditModeOnAddRow))
        End If
    End Sub
    ''' <summary>
    ''' Picks the first cell to edit in the template add row. With search index 1 and codes shown it
    ''' is CODE. With index 2, bar codes shown and an ART_BAR_KOD column present it is ART_BAR_KOD.
    ''' Otherwise it is NAZIV. Any exception is ignored, so a missing column simply leaves the focus
    ''' unset.
    ''' </summary>
    Private Sub EnterEditModeOnAddRow()
        Try
            If grdStavke.DisplayLayout.Override.AllowAddNew <> Infragistics.Win.UltraWinGrid.AllowAddNew.No Then
                grdStavke.Focus()
                Dim allowSearchbyArtBarKod As Boolean = grdStavke.Rows.TemplateAddRow.Cells.Exists("ART_BAR_KOD")
                If varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 1 And G_Postavke_LOCAL.Show_SIFRA Then

                    grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("CODE")
                ElseIf varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 2 And G_Postavke_LOCAL.SHOW_BAR_KOD And allowSearchbyArtBarKod Then
                    grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("ART_BAR_KOD")
                Else
                    grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
                End If
                ' After entering edit mode, the grid tabs back one cell from the chosen one.
                grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                grdStavke.PerformAction(UltraGridAction.PrevCellByTab, False, False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the fixed tooltips. The function keys shown in them are text only; key handling lives
    ''' elsewhere.
    ''' </summary>
    Sub LoadStaticStrings()
        Try

            ttInfo.SetToolTip(btnRecalculate_PRICES, "Rekalkulacija nabavnih cijena")
            ttInfo.SetToolTip(btnArticleList, "Lista artikala (F3) ")
            ttInfo.SetToolTip(btnAutoImport, "Unos artikala na osnovi stanja skladišta")
            ttInfo.SetToolTip(btnEdit, "Izmjena dokumenta (F6)")
            ttInfo.SetToolTip(btnSave, "Spremanje dokumenta (F9/F5)")
            ttInfo.SetToolTip(btnClose, "Zatvaranje dokumenta (Esc)")
            ttInfo.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Sub LoadData(ByVal myDoc As RM_Document)
        Try
            ' Clears the controls before any field is filled, so values from a document shown
            ' earlier do not remain.
            ClearControls()

            m_DODUMENT = myDoc
            ' The form is put into mode 2 before the rows are loaded. In that mode the closing
            ' prompt is skipped.
            SetMode(2)
            m_ds_Stavke.Rows.Clear()
            lblTitle.Text = "Međuskladišnica broj: " & m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            Me.Text = "ID: " & m_DODUMENT.DOC_ZAGLAVLJE_ID.ToString
            dtDateDocument.Value = m_DODUMENT.DATE_DOCUMENT
            lblSKLADISTE_IZLAZ.Text = m_DODUMENT.SKLADISTE_NAME
            lblSKLADISTE_ULAZ.Text = m_DODUMENT.SKLADISTE_NAME_2

            lblStornedByDocument.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL
            lblStornedDocument.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_LABEL

            txtDescription.Text = m_DODUMENT.DESCRIPTION
            lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            ' An empty label is shown as "-", so the label is never blank. This overrides the
            ' plain assignment just above.
            If m_DODUMENT.DOC_ZAGLAVLJE_LABEL = "" Then
                lblDocLabel.Text = "-"
            Else
                lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            End If
            lblSN.Text = m_DODUMENT.SERVISNI_NALOG_LABEL

            lblUserCreated.Text = m_DODUMENT.USER_CREATED
            lblDateCreated.Text = DateToString(m_DODUMENT.DATE_CREATED, False)


            If m_DODUMENT.dtStavke IsNot Nothing Then
                For i As Integer = 0 To m_DODUMENT.dtStavke.Rows.Count - 1
                    ' Each source row has its own Try. A bad row shows its message and the loop
                    ' moves on, but the row added by Rows.Add stays in the table with whatever
                    ' columns were set before the error.
                    Try
                        Dim myRowStavke As DataRow = m_ds_Stavke.Rows.Add()
                        myRowStavke.Item("ID") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_ID")
                        myRowStavke.Item("NAZIV") = m_DODUMENT.dtStavke.Rows(i).Item("ART_NAZIV")
                        myRowStavke.Item("OPIS") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_STAVKA_OPIS")
                        myRowStavke.Item("ARTIKAL_ID") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_ART_ID")
                        myRowStavke.Item("CODE") = m_DODUMENT.dtStavke.Rows(i).Item("ART_SIFRA")
                        myRowStavke.Item("QUANTITY") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_COUNT")
                        myRowStavke.Item("RABAT") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_DISCOUNT")
                        myRowStavke.Item("JED_MJERE") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_MJERA")

                        myRowStavke.Item("PRICE_JED_PRODAJNI") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_PRICE_JED_PRODAJNI")
                        myRowStavke.Item("PRICE") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED")
                        ' The discounted price is the selling price less RABAT percent. For
                        ' example, 200 with RABAT 10 gives 200 - 200*10/100 = 180.
                        myRowStavke.Item("PRICE_RABAT") = myRowStavke.Item("PRICE_JED_PRODAJNI") - (myRowStavke.Item("PRICE_JED_PRODAJNI") * myRowStavke.Item("RABAT") / 100)

                        myRowStavke.Item("PRICE_ZAV") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED_ZAVISNI")
                        myRowStavke.Item("PRICE_TOT") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED_TOTAL")
                        myRowStavke.Item("PRICE_JED_PRODAJNI_MPC") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED_PRODAJNI_MPC")
                        ' Margin in percent of the selling price over the total unit cost. For
                        ' example, 125 over 100 gives 125 - 100 = 25. A zero or empty PRICE_TOT
                        ' leaves MARZA empty.
                        If GetValue(myRowStavke, "PRICE_TOT") <> 0 Then
                            myRowStavke.Item("MARZA") = (((myRowStavke.Item("PRICE_JED_PRODAJNI") / myRowStavke.Item("PRICE_TOT")) * 100) - 100)
                        End If

                        myRowStavke.Item("TOTAL") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_STAVKA_TOTAL")
                        ' The dependent cost for the line is the unit dependent cost times the
                        ' quantity. For example, 1.5 * 4 = 6.
                        myRowStavke.Item("TOTAL_ZAV") = (myRowStavke.Item("PRICE_ZAV") * GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_COUNT"))

                        Dim taxValue As Double = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PN")
                        myRowStavke.Item("PN") = taxValue
                        myRowStavke.Item("PDV") = GetValue(m_DODUMENT.dtStavke.Rows(i), "TAX_VALUE")
                        myRowStavke.Item("PDV_ID") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_TAX_ID")

                        myRowStavke.Item("DELETED") = False
                        myRowStavke.Item("DELETE") = "BRIŠI"

                        ' Marks the loaded row as unchanged, so rows read from the document are
                        ' not treated as user edits.
                        myRowStavke.AcceptChanges()

                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
                ' Totals are recalculated only once all item rows are in. The same is done again
                ' after the dependent costs are loaded.
                Recalculate_Document_Data()
                Me.grdStavke.UpdateData()
            End If

            If m_DODUMENT.dtZavisniTroskovi IsNot Nothing Then
                For i As Integer = 0 To m_DODUMENT.dtZavisniTroskovi.Rows.Count - 1
                    Try
                        ' Dependent-cost rows take ID, description and price only. Empty source
                        ' fields go through GetValue.
                        Dim myRowZavisniTrosak As DataRow = Me.m_ds_ZavisniTroskovi.Rows.Add()

                        myRowZavisniTrosak.Item("ID") = GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(i), "SDZ_ID")
                        myRowZavisniTrosak.Item("OPIS") = GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(i), "SDZ_OPIS")
                        myRowZavisniTrosak.Item("PRICE") = GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(i), "SDZ_PRICE")

                        myRowZavisniTrosak.Item("DELETED") = False
                        myRowZavisniTrosak.Item("DELETE") = "BRIŠI"

                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
                Recalculate_Document_Data()
                Me.grdStavke.UpdateData()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Sub CreateMaterialValueList()


        Try

            ' G_Materials is shared across the program and read from the database only the first
            ' time. Later calls reuse the cached table.
            If G_Materials Is Nothing Then
                Dim mDAL As New DAL_DB_MATERIAL(G_ConString)
                G_Materials = mDAL.MAT_MATERIAL_GetAll
            End If

            ' Both lists are rebuilt on every call and filled only from active materials. Each
            ' entry in both lists uses a BASE_IMPUT of the same MAT_ID, so the name list and the
            ' code list match item for item.
            Materials = New Infragistics.Win.ValueList
            MaterialCodes = New Infragistics.Win.ValueList
            For i As Integer = 0 To G_Materials.Rows.Count - 1
                If G_Materials.Rows(i).Item("MAT_ACTIVE") Then
                    Materials.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Materials.Rows(i), "MAT_ID")), G_Materials.Rows(i).Item("MAT_NAME"))
                    MaterialCodes.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Materials.Rows(i), "MAT_ID")), G_Materials.Rows(i).Item("MAT_SIFRA"))
                End If
            Next

            ' Ascending sort orders the entries by their display text, which is the code in one
            ' list and the name in the other.
            MaterialCodes.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
            Materials.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Sub CreateValueList()
        Try
            ' Articles and tax groups are loaded into the shared globals only when still Nothing.
            ' This step runs even when the lists below are switched off.
            If G_Articles Is Nothing Then
                'MODUL-ARTICLES------------------------------------
                Dim mDAL As New DAL_DB_FINANCE(G_ConString)
                G_Articles = mDAL.FIN_ARTIKLI_GetAll
            End If

            If G_TaxGroups Is Nothing Then
                GetAllTaxes()
            End If
            ' When the local setting turns off article value lists, the method returns before
            ' building them. m_Articals, m_Sifra and m_Barcode then keep whatever they held
            ' before.
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then
                Exit Sub
            End If

            m_Articals = New Infragistics.Win.ValueList
            m_Sifra = New Infragistics.Win.ValueList
            m_Barcode = New Infragistics.Win.ValueList


            For i As Integer = 0 To G_Articles.Rows.Count - 1
                ' Only active articles that are goods or services are listed. Name and code
                ' entries share the same ART_ID key.
                If G_Articles.Rows(i).Item("ART_ACTIVE") And (GetValue(G_Articles.Rows(i), "ART_IS_ROBA") Or GetValue(G_Articles.Rows(i), "ART_IS_USLUGA")) Then
                    m_Articals.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i).Item("ART_NAZIV"))
                    m_Sifra.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i).Item("ART_SIFRA"))
                    ' An article without a bar code gets no bar code entry, so m_Barcode can hold
                    ' fewer items than m_Articals and m_Sifra.
                    If GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD") <> "" Then
                        m_Barcode.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD"))
                    End If

                End If
            Next
            m_Sifra.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
            m_Articals.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
            m_Barcode.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
End Class
