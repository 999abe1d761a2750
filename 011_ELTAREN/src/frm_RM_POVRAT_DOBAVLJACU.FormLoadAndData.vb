' Form logic for a supplier-return document: it confirms closing, styles the controls on load,
' moves the focus to the grid's new-row line, and fills the header and the item grid from an
' RM_Document. LoadData and LoadBillArticles follow the same path: they clear the controls, set a
' mode, empty m_ds_Stavke, copy each row of m_DODUMENT.dtStavke into it, then call
' Recalculate_Document_Data and grdStavke.UpdateData. m_mode decides whether closing asks for
' confirmation and whether the focus goes to the grid on load. SetSkladiste and SetSO write into
' m_DODUMENT, so it must be set before they are called. CreateMaterialValueList builds two sorted
' value lists of active materials from the shared G_Materials table.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Partial Public Class frm_RM_POVRAT_DOBAVLJACU
    Inherits System.Windows.Forms.Form

    Private Sub MyFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' In mode 2, which LoadData requests through SetMode(2), the form closes with no prompt.
        ' Every other mode asks first.
        If m_mode = 2 Then Exit Sub

        Dim myAskResult As DialogResult
        myAskResult = MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        ' OK lets the close go on. Any other answer sets e.Cancel, so the form stays open with its
        ' edits.
        If myAskResult = Windows.Forms.DialogResult.OK Then
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub uctrlAccount_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call LoadStaticStrings()

        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        Call SET_GUI_TITLE_MAIN(lblTitle)
        Call SET_GUI_TITLE_SMALL(lblTitle1)
        Call SET_GUI_TITLE_SMALL(lblTitle2)
        Call SET_GUI_TITLE_SMALL(lblTitle3)
        Call SET_GUI_TITLE_SMALL(lblTitle4)
        Call SET_GUI_TITLE_SMALL(lblTitle5)
        Call SET_GUI_LABEL_LINK(lblCompany, False)
        Call SET_GUI_LABEL_LINK(lblContact, False)
        Call SET_GUI_LABEL_LINK(lblUserCreated, False)
        Call SET_GUI_LABEL_VALUE(lblDateCreated, False)
        Call SET_GUI_LABEL_VALUE(lblSKLADISTA, False)
        Call SET_GUI_LABEL_VALUE(lblDocLabel, False)

        Call SET_GUI_LABEL_LINK(lblPrimka, False)

        Call SET_GUI_LABEL_LINK(lblStornedByDocument, False)

        btnStorn.Visible = True

        ' BeginInvoke queues EnterEditModeOnAddRow to run after this Load handler returns. By then
        ' the grid can take focus. This happens only in modes 1 and 3.
        If m_mode = 1 Or m_mode = 3 Then
            Me.grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
        End If
    End Sub

    Private Sub EnterEditModeOnAddRow()

        ' The empty Catch swallows every error, for example a missing CODE or NAZIV column, so a
        ' failure only leaves the focus where it was.
        Try
            Dim bactivate As Boolean = True
            ' If the grid does not allow adding rows, nothing is focused or put into edit mode.
            If grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No Then bactivate = False

            If bactivate Then
                grdStavke.Focus()

                ' The barcode column is checked first because the barcode branch must fall back to
                ' NAZIV when the grid has no such column.
                Dim myGridColumnBarCode As Boolean = grdStavke.Rows.TemplateAddRow.Cells.Exists("ART_BAR_KOD")

                ' Cell choice: search index 1 with codes shown gives CODE, and index 2 with
                ' barcodes shown and the column present gives ART_BAR_KOD. Anything else gives
                ' NAZIV. For example, index 2 with SHOW_BAR_KOD off lands on NAZIV.
                If varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 1 And G_Postavke_LOCAL.Show_SIFRA Then
                    grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("CODE")
                ElseIf varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 2 And G_Postavke_LOCAL.SHOW_BAR_KOD And myGridColumnBarCode Then
                    grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("ART_BAR_KOD")
                Else
                    grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
                End If

                grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                grdStavke.PerformAction(UltraGridAction.AboveCell, False, False)
            End If
        Catch ex As Exception

        End Try
    End Sub



    Public Sub SetSkladiste(ByVal iID As Integer)
        Try
            ' The name is looked up before any field changes. If the lookup throws, m_DODUMENT and
            ' the label keep their old values and the error is shown.
            Dim myName = GetSkladisteName_BySklad_ID(iID)
            m_DODUMENT.SKLADISTE_ID = iID
            m_DODUMENT.SKLADISTE_NAME = myName
            lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SetSO(oSO As FIN_SellerOrder)
        ' Any error is ignored with no message. That includes oSO being Nothing, in which case
        ' SO_ID and SO_LABEL keep their previous values.
        Try
            m_DODUMENT.SO_ID = oSO.ID
            m_DODUMENT.SO_LABEL = oSO.SO_LABELA
        Catch ex As Exception

        End Try
    End Sub

    Public Sub LoadStaticStrings()
        Try
            ttInfo.SetToolTip(Me.btnArticleList, "Lista artikala (F3) ")
            ttInfo.SetToolTip(Me.btnAutoImport, "Unos artikala iz stanja skladišta.")
            ttInfo.SetToolTip(Me.btnEdit, "Izmjena dokumenta (F6)")
            ttInfo.SetToolTip(Me.btnSave, "Spremanje dokumenta (F9/F5)")
            ttInfo.SetToolTip(Me.btnClose, "Zatvaranje dokumenta (Esc)")
            ttInfo.SetToolTip(Me.btnCancel, "Odustajanje od izmjena (Esc)")

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub LoadData(ByVal myDoc As RM_Document)
        Try
            ' The controls are cleared and the mode is set before m_DODUMENT is replaced, so the
            ' screen shows nothing from the previous document.
            Call ClearControls()
            Call SetMode(2)
            m_ds_Stavke.Rows.Clear()
            m_DODUMENT = myDoc


            lblTitle.Text = "Povrat dobavljaču broj: " & m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            Me.Text = "ID: " & m_DODUMENT.DOC_ZAGLAVLJE_ID.ToString

            Me.dtDateDocument.Value = m_DODUMENT.DATE_DOCUMENT
            Me.dtDateDobavljac.Value = m_DODUMENT.DATE_PARTNER_DOCUMENT

            txtDobavljacLabel.Text = m_DODUMENT.PARTNER_DOCUMENT_NAZIV


            lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME

            lblContact.Text = m_DODUMENT.CONTACT_NAME
            lblCompany.Text = m_DODUMENT.COMPANY_NAME

            lblStornedByDocument.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL
            lblPrimka.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_LABEL
            txtDescription.Text = m_DODUMENT.DESCRIPTION

            lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            ' An empty document label is displayed as "-" instead of a blank.
            If m_DODUMENT.DOC_ZAGLAVLJE_LABEL = "" Then
                lblDocLabel.Text = "-"
            Else
                lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            End If


            lblUserCreated.Text = m_DODUMENT.USER_CREATED
            lblDateCreated.Text = DateToString(m_DODUMENT.DATE_CREATED, False)

            ' With no item table, only the header is filled, and no recalculation or grid update
            ' happens.
            If m_DODUMENT.dtStavke Is Nothing = False Then
                Dim iRow As Integer
                For iRow = 0 To m_DODUMENT.dtStavke.Rows.Count - 1
                    Dim newRow As DataRow
                    Try
                        ' Each line has its own Try. A bad line shows a message and the loop moves
                        ' on; the row goes into the table only once all its fields are set.
                        newRow = m_ds_Stavke.NewRow()
                        newRow("ID") = m_DODUMENT.dtStavke.Rows(iRow).Item("SDS_ID")
                        newRow("NAZIV") = m_DODUMENT.dtStavke.Rows(iRow).Item("ART_NAZIV")
                        newRow("OPIS") = m_DODUMENT.dtStavke.Rows(iRow).Item("SDS_STAVKA_OPIS")
                        newRow("ARTIKAL_ID") = m_DODUMENT.dtStavke.Rows(iRow).Item("SDS_ART_ID")
                        newRow("CODE") = m_DODUMENT.dtStavke.Rows(iRow).Item("ART_SIFRA")
                        newRow("QUANTITY") = m_DODUMENT.dtStavke.Rows(iRow).Item("SDS_COUNT")
                        newRow("RABAT") = m_DODUMENT.dtStavke.Rows(iRow).Item("SDS_DISCOUNT")
                        newRow("JED_MJERE") = m_DODUMENT.dtStavke.Rows(iRow).Item("SDS_MJERA")

                        newRow("PRICE") = GetValue(m_DODUMENT.dtStavke.Rows(iRow), "SDS_PRICE_JED")
                        ' The discounted unit price is PRICE minus RABAT percent. For example,
                        ' price 10 with rabat 20 gives 10 - 10*20/100 = 8.
                        newRow("PRICE_RABAT") = newRow("PRICE") - (newRow("PRICE") * newRow("RABAT") / 100)
                        newRow("PRICE_ZAV") = GetValue(m_DODUMENT.dtStavke.Rows(iRow), "SDS_PRICE_JED_ZAVISNI")
                        newRow("PRICE_JED_PRODAJNI_MPC") = GetValue(m_DODUMENT.dtStavke.Rows(iRow), "SDS_PRICE_JED_PRODAJNI_MPC")

                        newRow("PRICE_TOT") = GetValue(m_DODUMENT.dtStavke.Rows(iRow), "SDS_PRICE_JED_TOTAL")
                        newRow("PRICE_JED_PRODAJNI") = m_DODUMENT.dtStavke.Rows(iRow).Item("SDS_PRICE_JED_PRODAJNI")
                        ' The margin is the selling price as a percent of PRICE_TOT, minus 100.
                        ' For example, selling 12.5 over PRICE_TOT 10 gives 125 - 100 = 25.
                        newRow("MARZA") = ((newRow("PRICE_JED_PRODAJNI") / newRow("PRICE_TOT")) * 100) - 100
                        ' TOTAL uses PRICE_TOT rather than PRICE_RABAT. For example, PRICE_TOT 10
                        ' with SDS_COUNT 3 gives 30. TOTAL_ZAV uses PRICE_ZAV in the same way.
                        newRow("TOTAL") = newRow("PRICE_TOT") * GetValue(m_DODUMENT.dtStavke.Rows(iRow), "SDS_COUNT")
                        newRow("TOTAL_ZAV") = newRow("PRICE_ZAV") * GetValue(m_DODUMENT.dtStavke.Rows(iRow), "SDS_COUNT")

                        'TAXES
                        Dim myTaxValue As Double = CDbl(GetValue(m_DODUMENT.dtStavke.Rows(iRow), "TAX_VALUE"))
                        ' CDbl and CInt throw when the stored values cannot be converted. The
                        ' row-level Catch then reports the error, and that line is skipped.
                        Dim myTaxId As Integer = CInt(GetValue(m_DODUMENT.dtStavke.Rows(iRow), "SDS_TAX_ID"))

                        newRow("PDV") = myTaxValue
                        newRow("PDV_ID") = myTaxId

                        newRow("DELETED") = False
                        newRow("DELETE") = "BRIŠI"
                        m_ds_Stavke.Rows.Add(newRow)
                        ' AcceptChanges marks the loaded row Unchanged instead of Added, so saved
                        ' items do not look like new edits.
                        newRow.AcceptChanges() '- da se vidi stavka u gridu
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
                ' The document totals are recalculated once, after every line has been copied.
                Recalculate_Document_Data()
                grdStavke.UpdateData()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    '- OBRADA PRORAČUNA IZVODA IZ KALKULACIJE PRODAJE
    Public Sub LoadBillArticles(ByVal myBill As FIN_Bill)
        Try
            ' Mode 3 is set here. m_DODUMENT and its dtStavke are read with no Nothing check, so
            ' both must already be set. Otherwise the outer Catch reports the error and no lines
            ' are loaded.
            Call ClearControls()
            Call SetMode(3)
            m_ds_Stavke.Rows.Clear()

            ' The document date is reset to the current time, and the warehouse and company labels
            ' are blanked. Only the description and label come from m_DODUMENT.
            dtDateDocument.Value = Now
            lblSKLADISTA.Text = ""
            lblCompany.Text = ""

            txtDescription.Text = m_DODUMENT.DESCRIPTION
            If m_DODUMENT.DOC_ZAGLAVLJE_LABEL = "" Then
                lblDocLabel.Text = "-"
            Else
                lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            End If


            Dim iRow As Integer
            For iRow = 0 To m_DODUMENT.dtStavke.Rows.Count - 1
                Dim newRow As DataRow
                Try
                    ' Rows.Add() puts the row into the table before its fields are set. A line
                    ' that fails part-way therefore stays in the grid with only some values filled
                    ' in.
                    newRow = m_ds_Stavke.Rows.Add()
                    newRow("ID") = 0
                    ' Here the lines are read from material columns (MAT_NAME, MAT_SIFRA,
                    ' SDS_MAT_ID) and not from the article columns that LoadData uses.
                    newRow("NAZIV") = m_DODUMENT.dtStavke.Rows(iRow).Item("MAT_NAME")
                    newRow("OPIS") = m_DODUMENT.dtStavke.Rows(iRow).Item("SDS_MAT_OPIS")
                    newRow("ARTIKAL_ID") = m_DODUMENT.dtStavke.Rows(iRow).Item("SDS_MAT_ID")
                    newRow("CODE") = m_DODUMENT.dtStavke.Rows(iRow).Item("MAT_SIFRA")
                    newRow("QUANTITY") = m_DODUMENT.dtStavke.Rows(iRow).Item("SDS_COUNT")
                    newRow("RABAT") = m_DODUMENT.dtStavke.Rows(iRow).Item("SDS_DISCOUNT")
                    newRow("JED_MJERE") = m_DODUMENT.dtStavke.Rows(iRow).Item("SDS_MJERA")

                    newRow("PRICE") = GetValue(m_DODUMENT.dtStavke.Rows(iRow), "SDS_PRICE_JED")
                    ' TOTAL is the discounted price times the count. For example, price 10 with
                    ' discount 20 and count 3 gives 8 × 3 = 24.
                    newRow("PRICE_RABAT") = GetValue(m_DODUMENT.dtStavke.Rows(iRow), "SDS_PRICE_JED") - ((GetValue(m_DODUMENT.dtStavke.Rows(iRow), "SDS_PRICE_JED") * GetValue(m_DODUMENT.dtStavke.Rows(iRow), "SDS_DISCOUNT")) / 100)
                    newRow("TOTAL") = newRow("PRICE_RABAT") * GetValue(m_DODUMENT.dtStavke.Rows(iRow), "SDS_COUNT")

                    newRow("PDV") = GetValue(m_DODUMENT.dtStavke.Rows(iRow), "TAX_VALUE")
                    newRow("PDV_ID") = GetValue(m_DODUMENT.dtStavke.Rows(iRow), "SDS_TAX_ID")
                    newRow("DESCRIPTION_ADDITIONAL") = GetValue(m_DODUMENT.dtStavke.Rows(iRow), "SDS_MAT_OPIS2")
                    newRow("DELETED") = False
                    newRow("DELETE") = "BRIŠI"

                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

            Next

            Recalculate_Document_Data()
            grdStavke.UpdateData()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Public Sub CreateMaterialValueList()
        Try
            Dim iRow As Integer
            ' G_Materials is loaded from the database only when it is still Nothing. Later calls
            ' reuse the same table.
            If G_Materials Is Nothing Then
                Dim myDAL_DB_MATERIAL As DAL_DB_MATERIAL = New DAL_DB_MATERIAL(G_ConString)
                G_Materials = myDAL_DB_MATERIAL.MAT_MATERIAL_GetAll()
            End If

            ' Both lists are rebuilt on every call, so any items added earlier are dropped.
            Materials = New Infragistics.Win.ValueList
            MaterialCodes = New Infragistics.Win.ValueList
            For iRow = 0 To G_Materials.Rows.Count - 1
                ' Inactive materials are skipped. Both lists key each item on the same BASE_IMPUT
                ' built from MAT_ID, showing the name in one list and the code in the other.
                If CBool(G_Materials.Rows(iRow).Item("MAT_ACTIVE")) Then
                    Materials.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_Materials.Rows(iRow), "MAT_ID"))), CStr(G_Materials.Rows(iRow).Item("MAT_NAME")))
                    MaterialCodes.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_Materials.Rows(iRow), "MAT_ID"))), CStr(G_Materials.Rows(iRow).Item("MAT_SIFRA")))


                End If
            Next
            ' Both lists are sorted ascending after they are filled, so the order of G_Materials
            ' does not matter.
            MaterialCodes.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
            Materials.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


End Class
