' Handles starting the form and loading an RM_Document into it. LoadData clears the controls,
' switches to read mode and copies the header fields into labels. It then fills the line-item
' table and the dependent-cost table from the document's tables, recalculating totals after each
' table. The Load handler styles the controls and, in insert or edit mode, queues focusing of the
' grid's add row so it runs after loading. Articles picked in the list form come in through
' AddArticle, which uses the document's warehouse ID that SetSkladiste or LoadData sets, and
' closing asks for confirmation except in read mode.
Imports DRATATO
Imports DRATATO.mod_Language
Imports DRATATO.mod_GUI
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Structure
Imports DRATATO.mod_Global
Imports System.Globalization.CultureInfo
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Shared
Imports System.ComponentModel

Partial Public Class frm_RM_ZAMJENA_ARTIKALA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets AddArticle handle this form's ArticleChosed event; the article ID and count
    ''' chosen there become a new grid row.
    ''' </summary>
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList

    ''' <summary>
    ''' Raised by the article list form. Any exception is shown to the user in a message, and the
    ''' article is not added.
    ''' </summary>
    Public Sub AddArticle(ByVal iID As Integer, ByVal dCount As Double) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try

            ' Runs a grid action given by numeric code before the new row is added.
            grdStavke.PerformAction(CType(20, UltraGridAction))

            ' The article is loaded for the document's current warehouse, so m_DODUMENT must
            ' already be set, by LoadData or SetSkladiste.
            Dim m_Artikal As New FIN_Artical(iID, m_DODUMENT.SKLADISTE_ID)

            ' AddNew needs adding to be allowed, so when the grid is not in fixed-add-row mode it
            ' is switched on just for this call and then set to No, whatever it was before.
            If (grdStavke.DisplayLayout.Override.AllowAddNew <> AllowAddNew.FixedAddRowOnTop) Then
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, m_Artikal, False, False, dCount)
                grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
            Else
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew, m_Artikal, False, False, dCount)
            End If

            ' Marking the add row as user-modified and calling UpdateData commits the new row to
            ' the data source first, so Recalculate_Document_Data includes it in the totals.
            grdStavke.Rows.AddRowModifiedByUser = True
            grdStavke.UpdateData()
            Recalculate_Document_Data()
            grdStavke.Focus()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' A read-only document has nothing to lose, so the form closes without asking.
        If (m_mode = enumMode.Read) Then
            Exit Sub
        End If

        ' Any answer other than OK cancels the close and keeps the form open.
        If MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
            e.Cancel = True
        End If

    End Sub

    Private Sub uctrlAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadStaticStrings()
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground
        pan5.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground

        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle1)
        SET_GUI_TITLE_SMALL(lblTitle4)

        SET_GUI_LABEL_LINK(lblUserCreated, False)
        SET_GUI_LABEL_VALUE(lblDateCreated, False)
        SET_GUI_LABEL_VALUE(lblSKLADISTA, False)
        SET_GUI_LABEL_VALUE(lblDocLabel, False)

        SET_GUI_LABEL_LINK(lblStornedDocument, False)
        SET_GUI_LABEL_LINK(lblStornedByDocument, False)
        SET_GUI_LABEL_LINK(lblSO, False)
        SET_GUI_LABEL_LINK(lblWO, False)

        ' The bill and service-order labels get the read-only colour and are then styled as links.
        lblBill.BackColor = Var_Color_Mode_ReadOnly
        lblSN.BackColor = Var_Color_Mode_ReadOnly

        SET_GUI_LABEL_LINK(lblBill, False)
        SET_GUI_LABEL_LINK(lblSN, False)

        UltraTabControl2.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
        UltraTabControl2.Appearance.BackColor = Var_Color_FormBackground

        If m_mode = enumMode.Insert Or m_mode = enumMode.EDIT Then
            ' BeginInvoke posts the call to the message queue, so EnterEditModeOnAddRow runs only
            ' after Load returns and the grid can take focus.
            grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
        End If

    End Sub

    Private Sub EnterEditModeOnAddRow()

        Try

            ' If the grid does not allow new rows, the add row is not activated.
            If (grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No) Then
                Exit Sub
            End If

            grdStavke.Focus()

            ' The bar-code column may be missing from the grid layout, so it is checked before
            ' use, because looking up a missing cell would throw.
            Dim isExist As Boolean = grdStavke.Rows.TemplateAddRow.Cells.Exists("ART_BAR_KOD")

            ' The start cell follows the configured search index. Index 1 with codes shown selects
            ' CODE, and index 2 with bar codes shown and the column present selects ART_BAR_KOD.
            ' Anything else selects NAZIV, so index 2 without the bar-code column also lands on
            ' NAZIV.
            If varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 1 And G_Postavke_LOCAL.Show_SIFRA Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("CODE")
            ElseIf varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 2 And G_Postavke_LOCAL.SHOW_BAR_KOD = True And isExist = True Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("ART_BAR_KOD")
            Else
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
            End If

            ' Runs two grid actions by numeric code on the chosen cell; any failure in this method
            ' is silently ignored.
            grdStavke.PerformAction(CType(35, UltraGridAction), False, False)
            grdStavke.PerformAction(CType(24, UltraGridAction), False, False)

        Catch ex As Exception

        End Try

    End Sub


    Public Sub SetSkladiste(ByVal iID As Integer)
        Try

            ' The ID and the looked-up name are stored together; if the lookup throws, the
            ' exception is ignored and the label keeps its old text.
            m_DODUMENT.SKLADISTE_ID = iID
            m_DODUMENT.SKLADISTE_NAME = GetSkladisteName_BySklad_ID(iID)
            lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
        Catch ex As Exception

        End Try
    End Sub

    Public Sub LoadStaticStrings()

        Try

            ttInfo.SetToolTip(btnAutoImport, "Unos artikala u izdatnicu na osnovi repromaterijala po normativima prodanih artikala")
            ttInfo.SetToolTip(btnArticleList, "Lista artikala (F3)")

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Public Sub LoadData(ByVal myDoc As RM_Document)

        Try

            ' Controls, mode and rows are reset before the new document is assigned, so nothing
            ' from a previously loaded document remains.
            ClearControls()
            SetMode(enumMode.Read)
            m_ds_Stavke.Rows.Clear()

            m_DODUMENT = myDoc

            lblTitle.Text = "Dokument zamjena artikala broj: " & m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            Me.Text = "ID: " & m_DODUMENT.DOC_ZAGLAVLJE_ID.ToString
            dtDateDocument.Value = m_DODUMENT.DATE_DOCUMENT
            lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
            lblStornedByDocument.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL
            lblStornedDocument.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_LABEL
            lblBill.Text = m_DODUMENT.BILL_LABEL
            lblSN.Text = m_DODUMENT.SERVISNI_NALOG_LABEL
            txtDescription.Text = m_DODUMENT.DESCRIPTION
            lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            lblSO.Text = m_DODUMENT.SO_LABEL
            lblWO.Text = m_DODUMENT.WO_LABEL

            ' An empty label is shown as "-", overriding the value assigned to the same label a
            ' few lines above.
            If (m_DODUMENT.DOC_ZAGLAVLJE_LABEL = "") Then
                lblDocLabel.Text = "-"
            Else
                lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            End If

            lblUserCreated.Text = m_DODUMENT.USER_CREATED
            lblDateCreated.Text = mod_Main.DateToString(m_DODUMENT.DATE_CREATED, False)

            Dim i As Integer
            Dim row As DataRow

            If (m_DODUMENT.dtStavke Is Nothing = False) Then
                ' Each source row is mapped column by column from the document's SDS_ and ART_
                ' fields into the form's item table.
                For i = 0 To m_DODUMENT.dtStavke.Rows.Count - 1
                    ' A failing row shows a message and the loop goes on. The row goes into the
                    ' table only once all its fields are set.
                    Try
                        row = m_ds_Stavke.NewRow()
                        row("ID") = m_DODUMENT.dtStavke.Rows(i)("SDS_ID")
                        row("NAZIV") = m_DODUMENT.dtStavke.Rows(i)("ART_NAZIV")
                        row("OPIS") = m_DODUMENT.dtStavke.Rows(i)("SDS_STAVKA_OPIS")
                        row("ARTIKAL_ID") = m_DODUMENT.dtStavke.Rows(i)("SDS_ART_ID")

                        row("CODE") = m_DODUMENT.dtStavke.Rows(i)("ART_SIFRA")
                        row("QUANTITY") = m_DODUMENT.dtStavke.Rows(i)("SDS_COUNT")

                        row("RABAT") = m_DODUMENT.dtStavke.Rows(i)("SDS_DISCOUNT")
                        row("JED_MJERE") = m_DODUMENT.dtStavke.Rows(i)("SDS_MJERA")
                        row("PRICE_JED_PRODAJNI") = m_DODUMENT.dtStavke.Rows(i)("SDS_PRICE_JED_PRODAJNI")
                        row("PRICE_JED_PRODAJNI_MPC") = m_DODUMENT.dtStavke.Rows(i)("SDS_PRICE_JED_PRODAJNI_MPC")

                        Dim varTax As Double = mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PN")

                        row("PN") = varTax
                        row("PRICE") = mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED")

                        ' The discounted price is the selling price less the percentage in RABAT,
                        ' for example 100 with RABAT 10 gives 100 - 1000 / 100 = 90.
                        row("PRICE_RABAT") = row("PRICE_JED_PRODAJNI") - (row("PRICE_JED_PRODAJNI") * row("RABAT")) / 100
                        row("PRICE_ZAV") = mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED_ZAVISNI")
                        row("PRICE_TOT") = mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED_TOTAL")
                        ' Margin is the selling price relative to the total unit price, in percent
                        ' above 100, for example 120 over 100 gives 20.
                        row("MARZA") = (row("PRICE_JED_PRODAJNI") / row("PRICE_TOT")) * 100 - 100

                        ' Row totals multiply the unit prices by the source count, for example
                        ' PRICE_TOT 100 with count 3 gives TOTAL 300.
                        row("TOTAL") = row("PRICE_TOT") * mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_COUNT")
                        row("TOTAL_ZAV") = row("PRICE_ZAV") * mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_COUNT")

                        Dim varPDV_IZNOS As Double = mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "TAX_VALUE")
                        Dim VarPDV_ID As Integer = mod_Global.GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_TAX_ID")

                        row("PDV") = varPDV_IZNOS
                        row("PDV_ID") = VarPDV_ID

                        row("DELETED") = False
                        row("DELETE") = "BRIŠI"
                        m_ds_Stavke.Rows.Add(row)
                        ' AcceptChanges marks the loaded row as unchanged, so it is not counted as
                        ' a new or edited item.
                        row.AcceptChanges()
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next

                ' Totals are recalculated once after all items are loaded, and then the grid is
                ' updated.
                Recalculate_Document_Data()
                grdStavke.UpdateData()

            End If


            'ZAVISNI TROŠKOVI
            If (m_DODUMENT.dtZavisniTroskovi Is Nothing = False) Then
                For i = 0 To m_DODUMENT.dtZavisniTroskovi.Rows.Count - 1
                    Try
                        ' Unlike the item loop, this row is added to the table before its fields
                        ' are set. If a field fails, the row stays in the table with only the
                        ' values set so far, and these rows are not accepted.
                        row = m_ds_ZavisniTroskovi.Rows.Add()
                        row("ID") = mod_Global.GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(i), "SDZ_ID")
                        row("OPIS") = mod_Global.GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(i), "SDZ_OPIS")
                        row("PRICE") = mod_Global.GetValue(m_DODUMENT.dtZavisniTroskovi.Rows(i), "SDZ_PRICE")

                        row("DELETED") = False
                        row("DELETE") = "BRIŠI"
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next

                ' Totals are recalculated again so they include the dependent costs just loaded.
                Recalculate_Document_Data()
                grdStavke.UpdateData()
            End If

        Catch ex As Exception
            ' Any error outside the per-row handlers stops loading at that point and shows the
            ' message.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
