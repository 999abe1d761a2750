' Builds, checks and stores the item lines of the form's document m_DODUMENT, whose lines live in
' the m_ds_Stavke table and are shown in grdStavke through a view that hides rows flagged DELETED.
' SetMode picks new, edit or read-only behaviour, and mode 3 creates a fresh document, clears the
' lines and attaches the article name and code drop-downs built by CreateValueList and
' LoadProductsValueList. LoadSN_NORMATIVS and Load_WO prefill a new document from a service order
' or a work order. RedistributeZvisniTrosak spreads the summed additional costs over the lines in
' proportion to their discounted value, and IS_ZvisniTrosak_Redistributed checks that spread.
' ValidateFields and SetData come before a save, with SetData copying form state and the total
' price into m_DODUMENT.
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.Mod_Main
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.ValueListUtile
Imports System.Linq
Imports Infragistics.Win.UltraWinGrid.ExcelExport

Partial Public Class frm_RM_IZDATNICA_ORIG
    Inherits System.Windows.Forms.Form

    '1= EDIT,2=READONLY,3= New

    Public Sub LoadSN_NORMATIVS(ByVal oSN As SER_Nalog, ByVal iSkladiste As Integer)
        Try

            ' SetMode(3) must run before the lines are added: it replaces m_DODUMENT with a new
            ' document and empties m_ds_Stavke, so anything set on the document earlier would be
            ' lost.
            ClearControls()
            SetMode(3)
            Dim dtArtikli As DataTable = oSN.GET_MATERIJAL_BY_NORMATIV()

            If Not dtArtikli Is Nothing Then

                ClearControls()
                dtDateDocument.Value = Now
                ' The service order ID and the warehouse are written only after SetMode(3), so
                ' they land on the new document.
                m_DODUMENT.SERVISNI_NALOG_ID = oSN.ID
                lblSN.Text = oSN.BROJNALOGA
                txtDescription.Text = m_DODUMENT.DESCRIPTION

                m_DODUMENT.SKLADISTE_ID = iSkladiste
                lblSKLADISTA.Text = GetSkladisteName_BySklad_ID(iSkladiste)

                Dim i As Integer

                For i = 0 To dtArtikli.Rows.Count - 1
                    ' Each material row has its own Try, so a failing article shows its message
                    ' and the loop goes on with the next row.
                    Try
                        Dim iArtID As Integer = GetValue(dtArtikli.Rows(i), "ART_ID")
                        Dim oArt As New FIN_Artical(iArtID, m_DODUMENT.SKLADISTE_ID)
                        ' Services and rows without a positive article ID are skipped, so only
                        ' stock articles become lines.
                        If oArt.IS_USLUGA = False And iArtID > 0 Then
                            Dim oRowNew As Data.DataRow = m_ds_Stavke.Rows.Add()
                            oRowNew("ID") = 0
                            oRowNew("QUANTITY_SKL") = oArt.ART_COUNT_ON_SKLADISTE
                            oRowNew("NAZIV") = dtArtikli.Rows(i)("ART_NAZIV")
                            oRowNew("OPIS") = dtArtikli.Rows(i)("ART_NAZIV")
                            oRowNew("ARTIKAL_ID") = oArt.ArticleID
                            oRowNew("CODE") = oArt.SIFRA

                            ' QUANTITY takes the amount from the service order's normative, not
                            ' the stock count, which goes to QUANTITY_SKL.
                            oRowNew("QUANTITY") = dtArtikli.Rows(i)("ART_AMOUNT")
                            oRowNew("RABAT") = 0
                            oRowNew("PN") = oArt.POVRATNA_NAKNADA
                            oRowNew("JED_MJERE") = oArt.MJERA

                            oRowNew("PRICE") = oArt.PRICE
                            oRowNew("PRICE_JED_PRODAJNI") = oArt.PRICE
                            oRowNew("PRICE_JED_PRODAJNI_MPC") = oArt.MPC
                            ' The discount is set to 0, so the discounted and total unit prices
                            ' both equal the article price.
                            oRowNew("PRICE_RABAT") = oArt.PRICE
                            oRowNew("PRICE_TOT") = oArt.PRICE
                            ' For a price of 2.50 and a normative amount of 4, TOTAL comes to
                            ' 10.00. TOTAL_MPC does the same with the retail price.
                            oRowNew("TOTAL") = oRowNew("PRICE_TOT") * GetValue(dtArtikli.Rows(i), "ART_AMOUNT")
                            oRowNew("TOTAL_MPC") = oRowNew("PRICE_JED_PRODAJNI_MPC") * oRowNew("QUANTITY")

                            oRowNew("PDV") = oArt.TAX_value
                            oRowNew("PDV_ID") = oArt.TAXES_ID

                            oRowNew("DESCRIPTION_ADDITIONAL") = ""
                            ' New lines start not deleted, so the grid view's DELETED=FALSE filter
                            ' shows them.
                            oRowNew("DELETED") = False
                            oRowNew("DELETE") = "BRIŠI"
                        End If

                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                Next

                ' The document totals are recalculated once after all lines are in, and UpdateData
                ' commits pending grid edits to the data source.
                Recalculate_Document_Data()
                grdStavke.UpdateData()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub CreateValueList()
        Try
            ' The global article table is loaded from the database only the first time, and later
            ' calls reuse it.
            If G_Articles Is Nothing Then
                Dim oDB = New DAL_DB_FINANCE(G_ConString)
                G_Articles = oDB.FIN_ARTIKLI_GetAll()
            End If

            ' When the local setting turns value lists off, the article table is still loaded, but
            ' no drop-down lists are built.
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then Exit Sub

            ' Both lists are rebuilt from scratch on each call, so articles added to G_Articles
            ' since the last call show up.
            m_Articals = New Infragistics.Win.ValueList
            m_Sifra = New Infragistics.Win.ValueList
            Dim i As Integer

            For i = 0 To G_Articles.Rows.Count - 1
                ' Only active articles that are not services are offered, which matches the
                ' service filter in LoadSN_NORMATIVS.
                If G_Articles.Rows(i)("ART_ACTIVE") And Not G_Articles.Rows(i)("ART_IS_USLUGA") Then
                    ' Both lists use the article ID wrapped in BASE_IMPUT as the data value. One
                    ' list shows the name and the other the code, so the NAZIV and CODE columns
                    ' map to the same article.
                    m_Articals.ValueListItems.Add(
                             New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")),
                             G_Articles.Rows(i)("ART_NAZIV"))

                    m_Sifra.ValueListItems.Add(
                         New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")),
                         G_Articles.Rows(i)("ART_SIFRA"))

                End If
            Next

            m_Sifra.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
            m_Articals.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub LoadProductsValueList()
        Try
            CreateValueList()
            ' A grid with no columns has never been bound, so the line table is created here on
            ' first use.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_ds_Stavke = CreateStavke_DataSource()
            End If

            ' This assigns the form-level oDV, so other code that reads oDV sees the current view.
            oDV = New DataView(m_ds_Stavke)
            ' Lines flagged DELETED stay in m_ds_Stavke and are only hidden from the grid.
            oDV.RowFilter = "DELETED=FALSE"
            grdStavke.DataSource = oDV

            ' With value lists turned off, the grid is bound but NAZIV and CODE stay plain
            ' columns.
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then Exit Sub

            CreateValueList()
            CreateZavisniTrosak_DataSource()

            ' Value lists named ARTIKLI and SIFRE are taken out of the layout before the new lists
            ' are assigned directly to the columns.
            If grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then
                grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
            End If

            If grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then
                grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")
            End If


            ' DropDownValidate limits the cell to entries of the attached list, so a line can only
            ' name an article that exists in the list.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = m_Articals

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = m_Sifra

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub RedistributeZvisniTrosak()
        Try
            Dim i As Integer
            ' All sums are in Double, and each line share is rounded to 2 decimals.
            Dim dTotalZavisniTrosak As Double = 0
            Dim dTotal As Double = 0
            Dim dTotalToOlociti As Double = 0
            Dim dTotalRedistributed As Double = 0
            Dim dZavTrosakStavka As Double = 0

            If Not m_ds_ZavisniTroskovi Is Nothing Then
                ' Only non-deleted additional-cost rows count toward the total to spread.
                For i = 0 To m_ds_ZavisniTroskovi.Rows.Count - 1
                    If Not GetValue(m_ds_ZavisniTroskovi.Rows(i), "DELETED") Then
                        dTotalZavisniTrosak = dTotalZavisniTrosak + GetValue(m_ds_ZavisniTroskovi.Rows(i), "PRICE")
                    End If
                Next
            End If


            For i = 0 To grdStavke.Rows.Count - 1

                If Not GetValue(grdStavke.Rows(i), "DELETED") Then

                    ' Each line's weight is unit sale price × (1 − RABAT/100) × QUANTITY, and the
                    ' loop sums these weights over all non-deleted lines.
                    dTotal = dTotal +
                   grdStavke.Rows(i).Cells("PRICE_JED_PRODAJNI").Value *
                   (1 - (grdStavke.Rows(i).Cells("RABAT").Value / 100)) *
                   grdStavke.Rows(i).Cells("QUANTITY").Value

                End If
            Next

            For i = 0 To grdStavke.Rows.Count - 1

                If Not GetValue(grdStavke.Rows(i), "DELETED") Then
                    ' Every line except the last gets its rounded proportional share. The last
                    ' grid row gets whatever is left, so the shares add up to the cost total
                    ' exactly despite rounding.
                    If i <> grdStavke.Rows.Count - 1 Then

                        dZavTrosakStavka = Math.Round((
                      grdStavke.Rows(i).Cells("PRICE_JED_PRODAJNI").Value *
                      (1 - (grdStavke.Rows(i).Cells("RABAT").Value / 100)) *
                      grdStavke.Rows(i).Cells("QUANTITY").Value), 2)

                        ' Example: line A at 10 × 3 with no discount weighs 30, and line B at 20
                        ' with 50% discount × 7 weighs 70, so dTotal is 100. With 15.00 of costs,
                        ' A gets 30/100 × 15 = 4.50, which is 1.50 per unit.
                        dZavTrosakStavka = Math.Round(((dZavTrosakStavka / dTotal) * dTotalZavisniTrosak), 2)
                        grdStavke.Rows(i).Cells("TOTAL_ZAV").Value = dZavTrosakStavka
                        dTotalRedistributed += dZavTrosakStavka

                        ' The per-unit additional cost is the line share divided by quantity,
                        ' rounded to 2 decimals.
                        dZavTrosakStavka = Math.Round((dZavTrosakStavka / grdStavke.Rows(i).Cells("QUANTITY").Value), 2)
                        grdStavke.Rows(i).Cells("PRICE_ZAV").Value = dZavTrosakStavka

                    Else
                        ' Continuing the example, B gets 15.00 − 4.50 = 10.50 and PRICE_ZAV 10.50
                        ' / 7 = 1.50.
                        grdStavke.Rows(i).Cells("TOTAL_ZAV").Value = dTotalZavisniTrosak - dTotalRedistributed
                        grdStavke.Rows(i).Cells("PRICE_ZAV").Value = Math.Round(((dTotalZavisniTrosak - dTotalRedistributed) / grdStavke.Rows(i).Cells("QUANTITY").Value), 2)

                    End If

                End If
            Next

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub Load_WO(ByVal oWO As WO_WorkOrder)
        Try
            ' Unlike LoadSN_NORMATIVS, this does not call SetMode. It only resets the date and
            ' adds work order links to the current document, leaving its lines as they are.
            ClearControls()
            dtDateDocument.Value = Now
            lblMjestoTroska.Text = oWO.COMPANY_NAME
            lblWO.Text = oWO.WO_LABELA

            m_DODUMENT.WO_ID = oWO.ID
            m_DODUMENT.COMPANY_ID = oWO.COMPANY_ID
            m_DODUMENT.CONTACT_ID = oWO.CONTACT_ID

            ' The work order description is appended on a new line after the document's existing
            ' description.
            txtDescription.Text = m_DODUMENT.DESCRIPTION & vbNewLine & oWO.DESCRIPTION


            Recalculate_Document_Data()
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Public Function IS_ZvisniTrosak_Redistributed() As Boolean
        Try
            Dim i As Integer
            Dim dTotalZavisniTrosak As Double = 0
            Dim dTotalZavisniTrosakStavke As Double = 0
            Dim dTotal As Double = 0

            ' The cost total is built the same way as in RedistributeZvisniTrosak, so both methods
            ' compare the same figure.
            If Not m_ds_ZavisniTroskovi Is Nothing Then
                For i = 0 To m_ds_ZavisniTroskovi.Rows.Count - 1
                    If Not GetValue(m_ds_ZavisniTroskovi.Rows(i), "DELETED") Then
                        dTotalZavisniTrosak = dTotalZavisniTrosak + GetValue(m_ds_ZavisniTroskovi.Rows(i), "PRICE")
                    End If
                Next
            End If


            For i = 0 To grdStavke.Rows.Count - 1

                If Not GetValue(grdStavke.Rows(i), "DELETED") Then

                    ' The spread is rebuilt from the per-unit PRICE_ZAV times quantity. Because
                    ' PRICE_ZAV is rounded, 10.00 over 3 units gives 3.33 × 3 = 9.99, which does
                    ' not match 10.00.
                    dTotalZavisniTrosakStavke = dTotalZavisniTrosakStavke + GetValue(grdStavke.Rows(i), "PRICE_ZAV") * GetValue(grdStavke.Rows(i), "QUANTITY")

                    dTotal = dTotal +
                   grdStavke.Rows(i).Cells("PRICE_TOT").Value * grdStavke.Rows(i).Cells("QUANTITY").Value

                End If
            Next

            ' As a side effect, this check also stores the document price, computed as in
            ' SetDocumentTotalPrice.
            m_DODUMENT.PRICE = dTotal


            ' Both sides are rounded to 2 decimals before comparing, and any exception makes the
            ' result False.
            If Math.Round(dTotalZavisniTrosakStavke, 2) = Math.Round(dTotalZavisniTrosak, 2) Then
                IS_ZvisniTrosak_Redistributed = True
            Else
                IS_ZvisniTrosak_Redistributed = False
            End If


        Catch ex As Exception
            IS_ZvisniTrosak_Redistributed = False
        End Try

    End Function

    Public Sub SetData()
        Try
            ' The creating user and the creation time are stamped on each call, using the
            ' logged-in user and the current clock.
            m_DODUMENT.USR_ID_CREATED = G_Korisnik_Logged.ID
            m_DODUMENT.DATE_CREATED = Now
            m_DODUMENT.DATE_DOCUMENT = dtDateDocument.Value
            m_DODUMENT.DESCRIPTION = txtDescription.Text
            ' The document gets the form's line and additional-cost tables themselves, including
            ' rows flagged DELETED, which the grid hides.
            m_DODUMENT.dtImputStavke = m_ds_Stavke
            m_DODUMENT.dtImputZavisniTroskovi = m_ds_ZavisniTroskovi
            ' The total is computed last, from the grid rows as they are at this point.
            SetDocumentTotalPrice()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sums PRICE_TOT × QUANTITY over the non-deleted grid rows into m_DODUMENT.PRICE. On an
    ''' exception it shows the message, and PRICE keeps its previous value.
    ''' </summary>
    Public Sub SetDocumentTotalPrice()
        Try
            Dim i As Integer
            Dim dTotal As Double = 0

            For i = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then
                    ' For example, lines of 2.50 × 4 and 1.00 × 3 give a PRICE of 13.00. A blank
                    ' price or quantity counts as 0.
                    dTotal = dTotal +
                    GetValue(grdStavke.Rows(i), "PRICE_TOT") *
                    GetValue(grdStavke.Rows(i), "QUANTITY")
                End If
            Next

            m_DODUMENT.PRICE = dTotal

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Function ValidateFields() As Boolean
        Try
            Dim ret As Boolean = True

            Dim sMessage As String = ""

            ' The checks run in order and stop at the first failure. A locked document sets no
            ' message here, so no box is shown for it.
            If IsDodumentLocked(m_DODUMENT) Then
                dtDateDocument.Focus()
                ret = False
            ElseIf grdStavke.Rows.Count = 0 Then
                sMessage = "Izdatnica treba imati barem jednu stavku!"
                grdStavke.Focus()
                ret = False
            ElseIf Check_DBNULL(dtDateDocument.Value) Is Nothing Then
                sMessage = "Unesite datum izdatnice!"
                dtDateDocument.Focus()
                ret = False
            ElseIf m_DODUMENT.SKLADISTE_ID = 0 Then
                sMessage = "Unesite skladište!"
                btnListaSkladista.Focus()
                ret = False
            ElseIf m_DODUMENT.MJESTO_TROSKA_ID = 0 Then
                sMessage = "Unesite mjesto troška!"
                btnListMjestoTroska.Focus()
                ret = False
            Else
                Dim i As Integer

                For i = 0 To grdStavke.Rows.Count - 1

                    ' Only real, non-deleted lines are checked; the grid's new-row placeholder is
                    ' skipped.
                    If Not GetValue(grdStavke.Rows(i), "DELETED") And Not grdStavke.Rows(i).IsAddRow Then
                        ' OPIS must be between 1 and 1000 characters after trimming blanks, and
                        ' the first line that breaks this gets its cell selected.
                        If (grdStavke.Rows(i).Cells("OPIS").Value).ToString.Length > 1000 Then
                            sMessage = "Opis stavke prešao maksimalni broj karaktera!"
                            sMessage &= vbNewLine & (grdStavke.Rows(i).Cells("OPIS").Value).ToString.Length.ToString & " / 1000"
                            grdStavke.Rows(i).Cells("OPIS").Selected = True
                            ret = False
                            Exit For
                        ElseIf (grdStavke.Rows(i).Cells("OPIS").Value).ToString.Trim.Length = 0 Then
                            sMessage = "Obavezan upis polja polja 'Opis'!"
                            grdStavke.Rows(i).Cells("OPIS").Selected = True
                            ret = False
                            Exit For
                        End If
                    End If
                Next
            End If

            If ret = False And sMessage <> "" Then
                MessageBox.Show(sMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' An Enter keystroke is queued after the message box closes.
                SendKeys.Send("{ENTER}")
            End If

            Return ret
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        ' Reached only when an exception was caught, so an error always counts as failed
        ' validation.
        Return False
    End Function

    Public Sub ClearControls()
        ' Only the document date is reset, to the current date and time. The other controls keep
        ' their values.
        dtDateDocument.Value = Now
    End Sub

    Public Sub SetMode(ByVal mode As Integer)
        ' The mode is stored before the Try, so it is kept even if the setup below fails.
        m_mode = mode

        Try
            ' On first use the line table is created and bound through a local view that also
            ' hides DELETED rows.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_ds_Stavke = CreateStavke_DataSource()
                Dim oDV As New DataView(m_ds_Stavke)
                oDV.RowFilter = "DELETED=FALSE"
                grdStavke.DataSource = oDV
            End If

            If mode = 3 Then
                'new doc
                LoadProductsValueList()
                ClearControls()

                ' Mode 3 always starts a new document, and its line rows are cleared below. The
                ' additional-cost table is created only if it does not exist yet, so existing cost
                ' rows remain.
                m_DODUMENT = New RM_Document
                m_DODUMENT.DOCUMENT_ID = 2

                If m_ds_ZavisniTroskovi Is Nothing Then
                    m_ds_ZavisniTroskovi = CreateZavisniTrosak_DataSource()
                End If


                lblTitle.Text = "Unos izdatnice"
                m_ds_Stavke.Rows.Clear()


                SetGUI_EditMode()

                ' A non-zero default cost centre from the local settings is filled in, so a new
                ' document can pass the cost centre check in ValidateFields without a manual
                ' choice.
                If G_Postavke_LOCAL.RM_DEFAULT_MJESTOTROSKA_ID <> 0 Then
                    m_DODUMENT.MJESTO_TROSKA_ID = G_Postavke_LOCAL.RM_DEFAULT_MJESTOTROSKA_ID
                    m_DODUMENT.MJESTO_TROSKA_NAZIV = GetMjestaTroska_By_ID(G_Postavke_LOCAL.RM_DEFAULT_MJESTOTROSKA_ID)
                    lblMjestoTroska.Text = m_DODUMENT.MJESTO_TROSKA_NAZIV
                End If
            ElseIf mode = 1 Then
                'Edit mode
                SetGUI_EditMode()
            ElseIf mode = 2 Then
                SetGUI_ReadOnlyMode()
            End If

            ' Grid appearance and document totals are refreshed for every mode, after the
            ' mode-specific setup.
            SetDataGridAppearence_STAVKE()
            Recalculate_Document_Data()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Public Sub SetGUI_ReadOnlyMode()
        CancelToolStripMenuItem.Enabled = False
        ' The split container is narrowed to leave pan4 visible beside it, with a 5-pixel gap,
        ' inside panMain.
        SplitContainer1.Size = New System.Drawing.Size(panMain.Width - pan4.Width - 5, panMain.Height)

        pan4.Visible = True

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True
        ' All the pickers for warehouse, bill, service order, cost centre and machine are hidden,
        ' so the links on the document cannot change in read-only mode.
        btnListaSkladista.Visible = False
        btnBillList.Visible = False
        btnSNList.Visible = False
        btnListMjestoTroska.Visible = False
        btnListStrojevi.Visible = False

        SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
        SET_GUI_TEXTBOX(txtDescription, False, False, False)

        ' The labels are widened to match the document label and the creation date label.
        lblMjestoTroska.Width = lblDocLabel.Width
        lblSKLADISTA.Width = lblDocLabel.Width
        lblStroj.Width = lblDocLabel.Width

        lblBill.Width = lblDateCreated.Width
        lblSN.Width = lblDateCreated.Width



    End Sub
End Class
