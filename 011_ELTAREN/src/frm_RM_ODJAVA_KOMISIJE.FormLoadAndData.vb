' Sets up the form's appearance, asks before closing when edits could be lost, and fills the
' grid's line table from a loaded document or from bill articles. It also builds the article name
' and code value lists. LoadData and LoadBillArticles both clear the controls, set the mode and
' empty m_ds_Stavke. They then copy each source row from m_DODUMENT.dtStavke into m_ds_Stavke,
' working out the derived prices as they go. After all rows are added they call
' Recalculate_Document_Data and grdStavke.UpdateData. The Load handler reads m_mode, so whichever
' mode is set before the form loads decides whether editing starts on the grid's add row.
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports DRATATO

Partial Public Class frm_RM_ODJAVA_KOMISIJE
    Inherits System.Windows.Forms.Form

#Region "INTERFACE0"

    ''' <summary>
    ''' In read-only mode the form closes without asking. In any other mode the user must press OK,
    ''' and Cancel keeps the form open.
    ''' </summary>
    Private Sub MyFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If m_mode = DocModes.ModeReadOnly Then Exit Sub
        If MessageBox.Show(mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
            e.Cancel = True
        End If
    End Sub


    ''' <summary>
    ''' Applies the shared panel and form colours and the title and label styles. In either add mode
    ''' it then schedules the grid to start editing.
    ''' </summary>
    Private Sub uctrlAccount_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
        SET_GUI_TITLE_SMALL(lblTitle5)

        SET_GUI_LABEL_LINK(Me.lblCompany, False)
        SET_GUI_LABEL_LINK(Me.lblContact, False)

        SET_GUI_LABEL_LINK(Me.lblUserCreated, False)
        SET_GUI_LABEL_VALUE(Me.lblDateCreated, False)

        SET_GUI_LABEL_VALUE(Me.lblSKLADISTA, False)
        SET_GUI_LABEL_VALUE(Me.lblDocLabel, False)
        SET_GUI_LABEL_LINK(Me.lblPrimka, False)
        SET_GUI_LABEL_LINK(Me.lblStornedByDocument, False)

        ' BeginInvoke posts the call to the message queue, so it runs after this handler returns
        ' and the form is up. Setting focus and the active cell directly inside Load would come
        ' too early.
        If m_mode = DocModes.AddNewRecord Or m_mode = DocModes.AddNewDocWithBillArticles Then
            grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
        End If

    End Sub


    ''' <summary>
    ''' Does nothing when the grid allows no new rows. Otherwise it puts the NAZIV cell of the
    ''' template add row into edit mode and selects its content. Any exception is swallowed, so a
    ''' failure only leaves the grid without focus.
    ''' </summary>
    Private Sub EnterEditModeOnAddRow()
        Try
            If grdStavke.DisplayLayout.Override.AllowAddNew <> Infragistics.Win.UltraWinGrid.AllowAddNew.No Then
                grdStavke.Focus()
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
                grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                grdStavke.PerformAction(UltraGridAction.ToggleCellSel, False, False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Declared WithEvents, so Handles clauses can bind to the article list form's events.
    ''' </summary>
    Dim WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList
#End Region

#Region "INTERFACE1"
    ''' <summary>
    ''' Stores the warehouse ID and its looked-up name on m_DODUMENT and shows the name. Errors are
    ''' ignored, so a failed name lookup can leave the new ID with the old name and label.
    ''' </summary>
    Sub SetSkladiste(iID As Integer)
        Try
            m_DODUMENT.SKLADISTE_ID = iID
            m_DODUMENT.SKLADISTE_NAME = GetSkladisteName_BySklad_ID(iID)
            Me.lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' A Nothing order throws on oSO.ID and is swallowed, so the document keeps its previous order
    ''' ID and label.
    ''' </summary>
    Sub SetSO(oSO As FIN_SellerOrder)
        Try
            m_DODUMENT.SO_ID = oSO.ID
            m_DODUMENT.SO_LABEL = oSO.SO_LABELA
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' The shortcut keys appear only in the tooltip text here. They are not wired up in this
    ''' method.
    ''' </summary>
    Public Sub LoadStaticStrings()
        Try
            ttInfo.SetToolTip(Me.btnArticleList, "Lista artikala (F3) ")
            ttInfo.SetToolTip(Me.btnAutoImport, "Unos artikala na osnovi stanja skladišta / prodanih komisijskih artikala za period")
            ttInfo.SetToolTip(Me.btnEdit, "Izmjena dokumenta (F6)")
            ttInfo.SetToolTip(Me.btnSave, "Spremanje dokumenta (F9/F5)")
            ttInfo.SetToolTip(Me.btnClose, "Zatvaranje dokumenta (Esc)")
            ttInfo.SetToolTip(Me.btnCancel, "Odustajanje od izmjena (Esc)")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Replaces m_DODUMENT with myDoc and always shows it read-only. Whatever mode the form had
    ''' before is dropped.
    ''' </summary>
    Public Sub LoadData(myDoc As RM_Document)
        Try
            ClearControls()
            SetMode(DocModes.ModeReadOnly)
            m_ds_Stavke.Rows.Clear()
            m_DODUMENT = myDoc
            lblTitle.Text = "Odjava komisije broj: " & m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            Me.Text = "ID: " & m_DODUMENT.DOC_ZAGLAVLJE_ID.ToString
            dtDateDocument.Value = m_DODUMENT.DATE_DOCUMENT
            dtDateDobavljac.Value = m_DODUMENT.DATE_PARTNER_DOCUMENT

            txtDobavljacLabel.Text = m_DODUMENT.PARTNER_DOCUMENT_NAZIV
            Me.lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
            Me.lblContact.Text = m_DODUMENT.CONTACT_NAME
            Me.lblCompany.Text = m_DODUMENT.COMPANY_NAME


            Me.lblStornedByDocument.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL
            Me.lblPrimka.Text = m_DODUMENT.DOC_ZAGLAVLJE_STORNED_LABEL

            Me.txtDescription.Text = m_DODUMENT.DESCRIPTION

            Me.lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            ' An empty document label is shown as "-".
            If m_DODUMENT.DOC_ZAGLAVLJE_LABEL = "" Then
                Me.lblDocLabel.Text = "-"
            Else
                Me.lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            End If


            Me.lblUserCreated.Text = m_DODUMENT.USER_CREATED
            Me.lblDateCreated.Text = DateToString(m_DODUMENT.DATE_CREATED, False)

            ' If the document has no line table, the grid stays empty and no recalculation runs.
            ' Each row has its own Try, so a bad row shows a message and the remaining rows still
            ' load.
            If m_DODUMENT.dtStavke IsNot Nothing Then


                For i = 0 To m_DODUMENT.dtStavke.Rows.Count - 1
                    Try

                        Dim newRow As DataRow = m_ds_Stavke.Rows.Add()
                        newRow("ID") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_ID")
                        newRow("NAZIV") = m_DODUMENT.dtStavke.Rows(i).Item("ART_NAZIV")
                        newRow("OPIS") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_STAVKA_OPIS")
                        newRow("ARTIKAL_ID") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_ART_ID")
                        newRow("CODE") = m_DODUMENT.dtStavke.Rows(i).Item("ART_SIFRA")
                        newRow("QUANTITY") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_COUNT")
                        newRow("RABAT") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_DISCOUNT")
                        newRow("JED_MJERE") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_MJERA")

                        'NABAVA
                        newRow("PRICE") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED")
                        ' Discounted purchase price: for example, PRICE 100 with RABAT 10 gives
                        ' 100 - 100*10/100 = 90.
                        newRow("PRICE_RABAT") = newRow("PRICE") - (newRow("PRICE") * newRow("RABAT")) / 100
                        newRow("PRICE_ZAV") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED_ZAVISNI")

                        'VP PRODAJNI CJENOVNIK
                        newRow("PRICE_JED_PRODAJNI_MPC") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED_PRODAJNI_MPC")



                        'VP END USER
                        newRow("PRICE_TOT") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED_TOTAL")
                        newRow("PRICE_JED_PRODAJNI") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_PRICE_JED_PRODAJNI")


                        'IZRACUN MARZE
                        If newRow("PRICE_TOT") <> 0 Then
                            ' Markup in percent of the selling price over PRICE_TOT: for example,
                            ' 125 / 100 * 100 - 100 = 25. The check on PRICE_TOT keeps the
                            ' division away from zero and stores 0 instead.
                            newRow("MARZA") = ((newRow("PRICE_JED_PRODAJNI") / newRow("PRICE_TOT")) * 100) - 100
                        Else
                            newRow("MARZA") = 0
                        End If


                        ' Line total at PRICE_TOT: for example, 100 * 3 pieces = 300. TOTAL_ZAV
                        ' below does the same with PRICE_ZAV.
                        newRow("TOTAL") = newRow("PRICE_TOT") * GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_COUNT")


                        newRow("TOTAL_ZAV") = newRow("PRICE_ZAV") * GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_COUNT")

                        Dim PDV As Double = GetValue(m_DODUMENT.dtStavke.Rows(i), "TAX_VALUE")
                        Dim PDV_ID As Integer = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_TAX_ID")
                        newRow("PDV") = PDV
                        newRow("PDV_ID") = PDV_ID


                        'VELEPRODAJA
                        newRow("VP_RABAT") = newRow("PRICE_JED_PRODAJNI") - (newRow("PRICE_JED_PRODAJNI") * newRow("RABAT")) / 100
                        newRow("VP_IZNOS_RABAT") = newRow("VP_RABAT") * GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_COUNT")

                        'NABAVA IZNOS MINUS RABAT
                        newRow("NABAVA_IZNOS_RABAT") = newRow("PRICE_RABAT") * GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_COUNT")


                        newRow("DELETED") = False
                        newRow("DELETE") = "BRIŠI"
                        ' Marks the loaded line as Unchanged instead of Added, so row-state checks
                        ' see only edits made after loading.
                        newRow.AcceptChanges()

                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
                ' Runs once, after every line is in the table, and then commits any pending grid
                ' edit to the data source.
                Recalculate_Document_Data()
                Me.grdStavke.UpdateData()

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Reads its lines from m_DODUMENT.dtStavke, which must hold the MAT_ columns. If that table is
    ''' Nothing, the outer Catch shows the error and the grid stays empty.
    ''' </summary>
    Public Sub LoadBillArticles(myBill As FIN_Bill)


        Try
            ClearControls()
            SetMode(DocModes.AddNewDocWithBillArticles)
            m_ds_Stavke.Rows.Clear()
            Me.dtDateDocument.Value = Now
            Me.lblSKLADISTA.Text = ""
            Me.lblCompany.Text = ""
            Me.txtDescription.Text = m_DODUMENT.DESCRIPTION

            If m_DODUMENT.DOC_ZAGLAVLJE_LABEL = "" Then
                Me.lblDocLabel.Text = "-"
            Else
                Me.lblDocLabel.Text = m_DODUMENT.DOC_ZAGLAVLJE_LABEL
            End If

            For i = 0 To m_DODUMENT.dtStavke.Rows.Count - 1
                Try

                    Dim newRow As DataRow = m_ds_Stavke.Rows.Add()

                    ' ID 0 marks the line as new. AcceptChanges is not called, so these rows stay
                    ' in the Added state.
                    newRow("ID") = 0
                    newRow("NAZIV") = m_DODUMENT.dtStavke.Rows(i).Item("MAT_NAME")
                    newRow("OPIS") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_MAT_OPIS")
                    newRow("ARTIKAL_ID") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_MAT_ID")
                    newRow("CODE") = m_DODUMENT.dtStavke.Rows(i).Item("MAT_SIFRA")
                    newRow("QUANTITY") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_COUNT")
                    newRow("RABAT") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_DISCOUNT")
                    newRow("JED_MJERE") = m_DODUMENT.dtStavke.Rows(i).Item("SDS_MJERA")

                    newRow("PRICE") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED")
                    ' Computed straight from the source row: for example, 100 with discount 10
                    ' gives 90. TOTAL here uses this discounted price times the count (90 * 3 =
                    ' 270), whereas LoadData uses PRICE_TOT.
                    newRow("PRICE_RABAT") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED") - (GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_PRICE_JED") * GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_DISCOUNT") / 100)
                    newRow("TOTAL") = newRow("PRICE_RABAT") * GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_COUNT")
                    newRow("PDV") = GetValue(m_DODUMENT.dtStavke.Rows(i), "TAX_VALUE")
                    newRow("PDV_ID") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_TAX_ID")
                    newRow("DESCRIPTION_ADDITIONAL") = GetValue(m_DODUMENT.dtStavke.Rows(i), "SDS_MAT_OPIS2")

                    newRow("DELETED") = False
                    newRow("DELETE") = "BRIŠI"

                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next
            Recalculate_Document_Data()
            Me.grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


#End Region

#Region "INTERFACE4"
    ''' <summary>
    ''' G_Articles is loaded from the database only on the first call and then kept as a shared
    ''' cache. When the local setting disables value lists, the method exits after that load.
    ''' Otherwise each call builds two new lists, replacing the old ones.
    ''' </summary>
    Public Sub CreateValueList()
        Dim i As Integer
        Try
            If G_Articles Is Nothing Then
                Dim dal_module As New DAL_DB_FINANCE(G_ConString)
                G_Articles = dal_module.FIN_ARTIKLI_GetAll
            End If

            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then Exit Sub

            m_Articals = New Infragistics.Win.ValueList
            m_Sifra = New Infragistics.Win.ValueList
            For i = 0 To G_Articles.Rows.Count - 1
                ' Only active articles that are not services are offered. Both lists use a
                ' BASE_IMPUT wrapping ART_ID as the value, one showing the name and the other the
                ' code.
                If G_Articles.Rows(i).Item("ART_ACTIVE") And Not G_Articles.Rows(i).Item("ART_IS_USLUGA") Then
                    m_Articals.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i).Item("ART_NAZIV"))
                    m_Sifra.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i).Item("ART_SIFRA"))
                End If

            Next
            ' Both lists are sorted in ascending order, so the dropdowns do not follow the
            ' database row order.
            m_Sifra.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
            m_Articals.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region


End Class
