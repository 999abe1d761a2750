' Shows and fills the form for an RM_Document titled as an otpremnica, and guards its closing. The
' Load handler styles panels and labels, loads print settings if they are missing, and in modes 1
' and 3 queues focus onto the grid's new-row template. LoadData switches to mode 2, copies the
' document's header into labels and its line rows into m_ds_Stavke, computing the price, margin
' and total columns, then fills the dependent costs and recalculates. m_DODUMENT and m_mode are
' shared with the rest of the partial class.
Imports System.Web.Script.Serialization
Imports Infragistics.Excel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports Newtonsoft.Json

Partial Public Class frm_RM_OTPREMNICA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses elsewhere in the class can react to events
    ''' raised by the article list form.
    ''' </summary>
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList
    ''' <summary>
    ''' In mode 2, the mode LoadData sets for an existing document, the form closes without asking.
    ''' In every other mode the user must confirm, and Cancel keeps the form open by setting
    ''' e.Cancel.
    ''' </summary>
    Private Sub MyFormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_mode = 2 Then
            Exit Sub
        End If

        ' The Then branch is empty: choosing OK simply lets the close go ahead.
        If MessageBox.Show(mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub uctrlAccount_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        LoadStaticStrings()

        'Set colors
        pan1.BackColor = mod_Global.Var_Color_PanelBackground
        pan2.BackColor = mod_Global.Var_Color_PanelBackground
        pan3.BackColor = mod_Global.Var_Color_PanelBackground
        pan4.BackColor = mod_Global.Var_Color_PanelBackground
        Me.BackColor = mod_Global.Var_Color_FormBackground

        mod_GUI.SET_GUI_TITLE_MAIN(lblTitle)

        mod_GUI.SET_GUI_TITLE_SMALL(lblTitle1)
        mod_GUI.SET_GUI_TITLE_SMALL(lblTitle2)
        mod_GUI.SET_GUI_TITLE_SMALL(lblTitle3)
        mod_GUI.SET_GUI_TITLE_SMALL(lblTitle4)
        mod_GUI.SET_GUI_TITLE_SMALL(lblTitle5)

        mod_GUI.SET_GUI_LABEL_LINK(lblCompany, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblContact, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblSKLADISTA, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblDocLabel, False)
        mod_GUI.SET_GUI_LABEL_VALUE(lblProfitniCentar, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblStornedDocument, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblStornedByDocument, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblSN, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblBill, False)
        mod_GUI.SET_GUI_LABEL_LINK(lblSO, False)

        '[PRINT]
        If G_RM_POSTAVKE Is Nothing Then
            ' The settings are loaded on first use. The next line reads G_RM_POSTAVKE, so this
            ' step must come before it.
            Call Load_Postavke_RM()
        End If

        btnPrintPreview_Prices.Enabled = G_RM_POSTAVKE.PRINT_OTPREMNICA_PRICE

        ' The Swing export button stays visible only when an external Swing setting is configured
        ' locally.
        If G_Postavke_LOCAL.EXTERN_SWING = "" Then
            btnIzvozSwing.Visible = False
        End If

        If m_mode = 1 Or m_mode = 3 Then
            ' BeginInvoke defers the call until the Load handler has returned and the grid can
            ' take focus. Entering edit mode directly inside Load could fail silently.
            grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
        End If
    End Sub
    ''' <summary>
    ''' Puts the cursor in the grid's add-row template, in the column the fiscal config names for
    ''' article search. Any exception is swallowed, so a failure just leaves the grid without an
    ''' active cell.
    ''' </summary>
    Private Sub EnterEditModeOnAddRow()
        Try
            If grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No Then Exit Sub

            grdStavke.Focus()

            'Also enter edit mode
            If varConfig_FISKALIZACIJA Is Nothing Then
                Call Init_Config_Fiskalizacija()
            End If

            ' Checked again after the config initialisation, in case that call changed the grid's
            ' add-new setting.
            If grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No Then Exit Sub

            ' If search index 1 is set and codes are shown, the cursor starts in CODE. If index 2
            ' is set and bar codes are shown, it starts in ART_BAR_KOD. Any other combination,
            ' including a chosen column that is hidden, falls back to NAZIV.
            If (varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 1) And G_Postavke_LOCAL.Show_SIFRA Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("CODE")

            ElseIf (varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 2) And G_Postavke_LOCAL.SHOW_BAR_KOD Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("ART_BAR_KOD")
            Else
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
            End If

            grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the id and the looked-up name on the current document and in the label. Errors are
    ''' swallowed, so a failed lookup can leave the label unchanged.
    ''' </summary>
    Public Sub SetSkladiste(iID As Int32)
        Try
            Me.m_DODUMENT.SKLADISTE_ID = iID
            Me.m_DODUMENT.SKLADISTE_NAME = mod_Functions.GetSkladisteName_BySklad_ID(iID)
            lblSKLADISTA.Text = Me.m_DODUMENT.SKLADISTE_NAME
        Catch ex As Exception

        End Try
    End Sub
    Public Sub LoadStaticStrings()
        Try
            ttInfo.SetToolTip(btnRecalculate_PRICES, "Rekalkulacija nabavnih cijena")
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the form, switches to mode 2 and discards the old grid rows before taking the new
    ''' document. The mode change is what lets the form later close without a prompt.
    ''' </summary>
    Public Sub LoadData(myDoc As RM_Document)
        Try

            Call ClearControls()

            Call SetMode(2)

            m_ds_Stavke.Rows.Clear()

            m_DODUMENT = myDoc

            lblTitle.Text = "Otpremnica broj: " & m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            Me.Text = "ID: " & m_DODUMENT.DOC_ZAGLAVLJE_ID.ToString

            dtDateDocument.Value = m_DODUMENT.DATE_DOCUMENT

            lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
            lblContact.Text = m_DODUMENT.CONTACT_NAME
            lblCompany.Text = m_DODUMENT.COMPANY_NAME
            lblProfitniCentar.Text = m_DODUMENT.PROFITNI_CENTAR
            lblSN.Text = m_DODUMENT.SERVISNI_NALOG_LABEL
            lblSO.Text = m_DODUMENT.SO_LABEL

            lblStornedByDocument.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL
            lblStornedDocument.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_LABEL
            lblBill.Text = m_DODUMENT.BILL_LABEL

            txtDescription.Text = m_DODUMENT.DESCRIPTION
            lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL

            ' A blank label is shown as "-", overriding the assignment just above.
            If m_DODUMENT.DOC_ZAGLAVLJE_LABEL = "" Then
                lblDocLabel.Text = "-"
            Else
                lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            End If

            txtLocationDeliverly.Text = m_DODUMENT.DELIVERY_LOCATION

            'Insert STAVKA:

            If Not m_DODUMENT.dtStavke Is Nothing Then

                For i As Int32 = 0 To m_DODUMENT.dtStavke.Rows.Count - 1

                    Try

                        ' The row is added before its fields are set. If one row throws, its
                        ' message is shown and the loop moves on to the next row.
                        Dim myRowSTAVKA = m_ds_Stavke.Rows.Add()

                        myRowSTAVKA.Item("ID") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_ID")
                        myRowSTAVKA.Item("NAZIV") = m_DODUMENT.dtStavke.Rows(i).Item("ART_NAZIV")
                        myRowSTAVKA.Item("OPIS") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_STAVKA_OPIS")
                        myRowSTAVKA.Item("ARTIKAL_ID") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_ART_ID")
                        myRowSTAVKA.Item("CODE") = m_DODUMENT.dtStavke.Rows(i).Item("ART_SIFRA")
                        myRowSTAVKA.Item("QUANTITY") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_COUNT")


                        myRowSTAVKA.Item("RABAT") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_DISCOUNT")

                        myRowSTAVKA.Item("JED_MJERE") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_MJERA")

                        myRowSTAVKA.Item("PRICE_JED_PRODAJNI") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_PRICE_JED_PRODAJNI")
                        myRowSTAVKA.Item("PRICE_JED_PRODAJNI_MPC") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_PRICE_JED_PRODAJNI_MPC")
                        myRowSTAVKA.Item("PRICE") = mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED")
                        ' Discounted unit price. For example, a selling price of 100 with RABAT 10
                        ' gives 100 - 100*10/100 = 90.
                        myRowSTAVKA.Item("PRICE_RABAT") = myRowSTAVKA.Item("PRICE_JED_PRODAJNI") - ((myRowSTAVKA.Item("PRICE_JED_PRODAJNI") * myRowSTAVKA.Item("RABAT")) / 100)
                        myRowSTAVKA.Item("PRICE_ZAV") = mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED_ZAVISNI")
                        ' Adds the per-unit dependent cost: 90 + 5 = 95.
                        myRowSTAVKA.Item("PRICE_TOT") = myRowSTAVKA.Item("PRICE_RABAT") + myRowSTAVKA.Item("PRICE_ZAV")

                        Dim dblPN As Double = mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PN")
                        myRowSTAVKA.Item("PN") = dblPN

                        ' Margin is selling price over total unit cost, minus 100%: 100/95*100-100
                        ' ≈ 5.26. A zero cost gives 0 instead of dividing by zero.
                        If myRowSTAVKA.Item("PRICE_TOT") <> 0 Then
                            myRowSTAVKA.Item("MARZA") = ((myRowSTAVKA.Item("PRICE_JED_PRODAJNI") / myRowSTAVKA.Item("PRICE_TOT")) * 100) - 100
                        Else
                            myRowSTAVKA.Item("MARZA") = 0
                        End If
                        ' Line total at cost: a PRICE_TOT of 95 with SDS_COUNT 3 gives 285.
                        myRowSTAVKA.Item("TOTAL") = myRowSTAVKA.Item("PRICE_TOT") * mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_COUNT")

                        myRowSTAVKA.Item("TOTAL_ZAV") = myRowSTAVKA.Item("PRICE_ZAV") * mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_COUNT")
                        ' Retail total after discount: an MPC of 120, count 3 and RABAT 10 give
                        ' 120*3*0.9 = 324.
                        myRowSTAVKA.Item("TOTAL_MPC") = (myRowSTAVKA.Item("PRICE_JED_PRODAJNI_MPC") * mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_COUNT")) * (1 - (myRowSTAVKA.Item("RABAT") / 100))

                        Dim dblPDVStornoValue As Double = mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "TAX_VALUE")
                        Dim iStornoPDVID As Int32 = mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_TAX_ID")

                        myRowSTAVKA.Item("PDV") = dblPDVStornoValue
                        myRowSTAVKA.Item("PDV_ID") = iStornoPDVID
                        myRowSTAVKA.Item("DELETED") = False
                        myRowSTAVKA.Item("DELETE") = "BRIŠI"

                        ' Marks the loaded row as unchanged, so only later edits show up as
                        ' changes in the table's row state.
                        myRowSTAVKA.AcceptChanges()
                    Catch ex As Exception
                        Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
                ' Totals are recomputed once, after all rows are in. UpdateData then commits the
                ' values to the grid.
                Call Recalculate_Document_Data()

                Call grdStavke.UpdateData()

            End If

            ' The dependent cost rows are copied the same way, after the existing ones are
            ' cleared.
            If Not m_DODUMENT.dtZavisniTroskovi Is Nothing Then

                If m_ds_ZavisniTroskovi IsNot Nothing Then m_ds_ZavisniTroskovi.Rows.Clear()
                For i As Int32 = 0 To m_DODUMENT.dtZavisniTroskovi.Rows.Count - 1

                    Try
                        Dim myRowZAVISNI_TROSKOVI = m_ds_ZavisniTroskovi.Rows.Add()

                        myRowZAVISNI_TROSKOVI.Item("ID") = mod_Global.GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(i), "SDZ_ID")
                        myRowZAVISNI_TROSKOVI.Item("OPIS") = mod_Global.GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(i), "SDZ_OPIS")
                        myRowZAVISNI_TROSKOVI.Item("PRICE") = mod_Global.GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(i), "SDZ_PRICE")
                        myRowZAVISNI_TROSKOVI.Item("DELETED") = False
                        myRowZAVISNI_TROSKOVI.Item("DELETE") = "BRIŠI"

                    Catch ex As Exception
                        Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next

                ' Recalculated a second time, because the dependent costs just loaded can change
                ' the document totals.
                Call Recalculate_Document_Data()
                Call grdStavke.UpdateData()

            End If

        Catch ex As Exception
            ' Any error outside the per-row loops stops the load here, leaving whatever was filled
            ' in so far.
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub


End Class
