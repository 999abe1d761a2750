' Fills and manages the item grid of a document that moves articles between an outgoing warehouse
' (SKLADISTE_ID) and an incoming one (SKLADISTE_ID_2). Rows reach the shared m_ds_Stavke table
' from three sources: deviations of a service order fetched through a database dialog, negated
' copies of an existing document's items when a storno is built, and stock rows picked in a
' warehouse report and passed to AddArticle. Each bulk fill ends with Recalculate_Document_Data
' followed by grdStavke.UpdateData, so the totals and the grid match the table. The m_mode field
' gates the actions: printing and price recalculation run only in mode 2, and mode 3 is entered
' when a storno is built. Small handlers open linked records, toggle grid filtering and copy
' control text to the clipboard.
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Reporting.WinForms
Imports DRATATO
Imports DRATATO.mod_Global

Partial Public Class frm_RM_MEDUSKLADISNICA_ORIG
    Inherits System.Windows.Forms.Form

    '0 -> ADD
    '1 -> EDIT
    '2 -> VIEW
    '3 -> IZRADA STORNO

    Public ISChanged As Boolean = False


    ''' <summary>
    ''' Resets the form, links the document to the service order, and runs database action 1005
    ''' filtered by that order in a modal dialog. For each returned row it adds an item only when
    ''' the article is goods (IS_ROBA) and the count is above zero. A row with deviation 0 or -2
    ''' adds nothing.
    ''' </summary>
    Public Sub LoadSN_OperacijeArticles(ByVal oSN As SER_Nalog)
        Try
            ClearControls()
            dtDateDocument.Value = Now
            m_DODUMENT.SERVISNI_NALOG_ID = oSN.ID
            ' The description comes from m_DODUMENT as ClearControls left it, not from the service
            ' order.
            txtDescription.Text = m_DODUMENT.DESCRIPTION

            Dim bf As New BASE_FILTER
            bf.SERVISNI_NALOG_ID = oSN.ID

            Dim frm_DB As New frm_BASE_DB_Get
            frm_DB.SetAction(1005, bf)
            frm_DB.ShowDialog()

            If frm_DB.isOK Then
                Dim dt As DataTable = frm_DB.ResObj
                For i As Integer = 0 To dt.Rows.Count - 1
                    ' A failing row is reported and the loop continues with the next one.
                    Try
                        Dim iART_ID As Integer = DRATATO.GetValue(dt.Rows(i), "ART_ID")
                        Dim dCount As Double
                        ' Orders with a transit production warehouse use the planned deviation
                        ' column; all others use ODSTUPANJE.
                        If oSN.SNV_SKLAD_ID_TRANZIT_PROIZVODNJA > 0 Then
                            dCount = dt.Rows(i)("ODSTUPANJE_PLAN")
                        Else
                            dCount = dt.Rows(i)("ODSTUPANJE")
                        End If

                        ' The article is loaded with the document's outgoing warehouse as second
                        ' argument, and its ART_COUNT_ON_SKLADISTE fills QUANTITY_SKL below.
                        Dim oART As New FIN_Artical(iART_ID, m_DODUMENT.SKLADISTE_ID)
                        If oART.IS_ROBA And dCount > 0 Then
                            Dim ds As DataRow = m_ds_Stavke.Rows.Add


                            ds("ID") = 0
                            ds("QUANTITY_SKL") = oART.ART_COUNT_ON_SKLADISTE
                            ds("NAZIV") = oART.NAZIV
                            ds("OPIS") = oART.NAZIV
                            ds("ARTIKAL_ID") = oART.ArticleID
                            ds("CODE") = oART.SIFRA
                            ds("QUANTITY") = dCount
                            ds("RABAT") = 0
                            ds("PN") = oART.POVRATNA_NAKNADA
                            ds("JED_MJERE") = oART.MJERA
                            ds("PRICE_JED_PRODAJNI") = oART.PRICE
                            ds("PRICE_JED_PRODAJNI_MPC") = oART.MPC

                            ' RABAT is 0, so the discounted and total unit prices equal the list
                            ' price and TOTAL is price times count, e.g. 2.5 × 4 = 10.
                            ds("PRICE_RABAT") = oART.PRICE
                            ds("PRICE_TOT") = oART.PRICE
                            ds("TOTAL") = ds("PRICE_TOT") * dCount


                            ds("PDV") = oART.TAX_value
                            ds("PDV_ID") = oART.TAXES_ID

                            ds("DESCRIPTION_ADDITIONAL") = ""
                            ' DELETED False plus the "BRIŠI" caption give the row a delete button;
                            ' deletion later only flips DELETED and leaves the row in the table.
                            ds("DELETED") = False
                            ds("DELETE") = "BRIŠI"
                        End If
                    Catch ex As Exception
                        DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
            Else
                ' When the dialog fails, its error text is shown and no rows are added, but the
                ' totals are still recalculated below.
                MessageBox.Show(frm_DB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' ResObj has already been read, so the dialog can be released here.
            frm_DB.Dispose()

            ' Totals are recalculated first, then pending grid edits are committed to the table.
            Recalculate_Document_Data()
            grdStavke.UpdateData()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by two menu items: it finds the context menu that owns the clicked item and copies
    ''' the text of the control that opened that menu. Passing False means the data is not kept on
    ''' the clipboard after the application exits. Errors are silently ignored.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim menuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim cms As ContextMenuStrip = CType(menuItem.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(cms.SourceControl.Text, False)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Maximizes the form after designer setup when the local setting RM_FORM_MAXIMIZED is on.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If DRATATO.mod_Global.G_Postavke_LOCAL.RM_FORM_MAXIMIZED = True Then
            Me.WindowState = FormWindowState.Maximized
        End If

    End Sub


    ''' <summary>
    ''' Clicking the delete button marks the row DELETED instead of removing it, so the row stays in
    ''' its table.
    ''' </summary>
    Private Sub grdZavisni_ClickCellButton(sender As Object, e As CellEventArgs)
        Try
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Forwards to RedistributeZvisniTrosak.
    ''' </summary>
    Private Sub btnRedistribute_Click(sender As Object, e As EventArgs)
        RedistributeZvisniTrosak()
    End Sub

    ''' <summary>
    ''' Printing works only in view mode 2. The report is shown only if RM_ISPIS_MEDJUSKLADISNICA
    ''' fills it from m_DODUMENT and returns True. After the preview closes, a fresh background
    ''' worker is started for bwFileSave.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        Try
            If m_mode = 2 Then
                Dim rep As New frm_Report

                If rep.RM_ISPIS_MEDJUSKLADISNICA(rep.rptViewer.LocalReport, m_DODUMENT) Then
                    rep.ShowDialog()
                    bwFileSave = New System.ComponentModel.BackgroundWorker
                    bwFileSave.RunWorkerAsync()
                End If
                rep.Dispose()
            End If


        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Blocks reversal chains: a document that was already reversed offers to open its storno, and
    ''' a document that is itself a storno offers to open the original. Only a document with neither
    ''' link is passed to StornDocument, and only if CanEdit_RM_Document allows it.
    ''' </summary>
    Private Sub btnStorn_Click(sender As Object, e As EventArgs) Handles btnStorn.Click
        Try
            If CanEdit_RM_Document(m_DODUMENT, False) = False Then Exit Sub
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                Dim sMsg As String = "Dokument je već storniran dokumentom " & m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL & "!" & vbCrLf & "Želite li otvoriti stornirani račun?"
                If MessageBox.Show(sMsg, "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
                End If
            ElseIf m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                Dim sMsg As String = "Dokument je sam storno dokumenta!" & vbCrLf & "Želite li otvoriti račun koji je storniran ovim računom?"
                If MessageBox.Show(sMsg, "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
                End If
            Else
                StornDocument(m_DODUMENT)
            End If

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Switches the form to mode 3 and empties both item tables, so nothing of the previously shown
    ''' document remains. It copies the header fields from the source and links back to it through
    ''' DOC_ZAGLAVLJE_STORNED_ID. Items and dependent costs are copied with their sign flipped.
    ''' </summary>
    Public Sub StornDocument(ByVal oDocument As RM_Document)
        Try
            ClearControls()
            SetMode(3)
            m_ds_Stavke.Rows.Clear()
            m_ds_ZavisniTroskovi.Rows.Clear()
            dtDateDocument.Value = Now

            m_DODUMENT.COMPANY_ID = oDocument.COMPANY_ID
            m_DODUMENT.CONTACT_ID = oDocument.CONTACT_ID

            m_DODUMENT.SKLADISTE_ID = oDocument.SKLADISTE_ID
            m_DODUMENT.SKLADISTE_ID_2 = oDocument.SKLADISTE_ID_2


            m_DODUMENT.SO_ID = oDocument.SO_ID
            m_DODUMENT.SO_LABEL = oDocument.SO_LABEL

            lblSKLADISTE_IZLAZ.Text = oDocument.SKLADISTE_NAME
            lblSKLADISTE_ULAZ.Text = oDocument.SKLADISTE_NAME_2

            txtDescription.Text = "Storno dokumenta: " & oDocument.DOC_ZAGLAVLJE_LABEL
            lblStornedDocument.Text = oDocument.DOC_ZAGLAVLJE_LABEL
            m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID = oDocument.DOC_ZAGLAVLJE_ID

            Dim iART_ID As Integer
            Dim oART As FIN_Artical

            ' Each item row has its own Try, so one bad row is reported without stopping the copy.
            For i As Integer = 0 To oDocument.dtStavke.Rows.Count - 1
                Try
                    iART_ID = oDocument.dtStavke.Rows(i).Item("SDS_ART_ID")
                    oART = New FIN_Artical(iART_ID)

                    Dim ds As DataRow = m_ds_Stavke.Rows.Add
                    ds("NAZIV") = oDocument.dtStavke.Rows(i).Item("ART_NAZIV")
                    ds("OPIS") = oDocument.dtStavke.Rows(i).Item("SDS_STAVKA_OPIS")
                    ds("ARTIKAL_ID") = oDocument.dtStavke.Rows(i).Item("SDS_ART_ID")
                    ds("CODE") = oDocument.dtStavke.Rows(i).Item("ART_SIFRA")
                    ' A source count of 5 becomes -5, which reverses the original movement.
                    ds("QUANTITY") = -oDocument.dtStavke.Rows(i).Item("SDS_COUNT")
                    ds("RABAT") = oDocument.dtStavke.Rows(i).Item("SDS_DISCOUNT")
                    ds("JED_MJERE") = oDocument.dtStavke.Rows(i).Item("SDS_MJERA")
                    ' Unit price, total and discount are taken from the source row.
                    ds("PRICE") = DRATATO.GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED")
                    ds("PRICE_TOT") = DRATATO.GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED_TOTAL")
                    ds("PDV") = DRATATO.GetValue(oDocument.dtStavke.Rows(i), "TAX_VALUE")
                    ds("PDV_ID") = DRATATO.GetValue(oDocument.dtStavke.Rows(i), "SDS_TAX_ID")

                    ' Selling prices, return fee and packaging come from the current article data,
                    ' and PDV and PDV_ID overwrite the values copied from the source just above.
                    ds("PRICE_JED_PRODAJNI") = oART.PRICE
                    ds("PRICE_JED_PRODAJNI_MPC") = oART.MPC
                    ds("PDV") = oART.TAX_value
                    ds("PDV_ID") = oART.TAXES_ID
                    ds("PN") = oART.POVRATNA_NAKNADA
                    ds("PAKIRANJE") = oART.ART_PAKIRANJE

                    ds("DELETED") = False
                    ds("DELETE") = "BRIŠI"
                Catch ex As Exception
                    DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            ' When the source has no dependent-cost table, none are copied.
            If oDocument.dtZavisniTroskovi IsNot Nothing Then
                For i As Integer = 0 To oDocument.dtZavisniTroskovi.Rows.Count - 1
                    Try
                        Dim ds As DataRow = m_ds_ZavisniTroskovi.Rows.Add
                        ds("OPIS") = DRATATO.GetValue(oDocument.dtZavisniTroskovi.Rows(i), "SDZ_OPIS")
                        ' Costs are negated like quantities, e.g. a cost of 20 becomes -20.
                        ds("PRICE") = -DRATATO.GetValue(oDocument.dtZavisniTroskovi.Rows(i), "SDZ_PRICE")
                        ds("DELETED") = False
                        ds("DELETE") = "BRIŠI"
                    Catch ex As Exception
                        DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
            End If

            ' Totals are rebuilt from the negated rows before the grid is refreshed.
            Recalculate_Document_Data()
            grdStavke.UpdateData()

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    Private Sub lblContact_Click(sender As Object, e As EventArgs)
        Try
            ' A contact is opened only when CONTACT_ID is not the empty Guid.
            If m_DODUMENT.CONTACT_ID.Equals(Guid.Empty) = False Then
                DRATATO.mod_Functions.ShowContactDetail(m_DODUMENT.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblCompany_Click(sender As Object, e As EventArgs)
        Try
            ' A company is opened only when COMPANY_ID is positive.
            If m_DODUMENT.COMPANY_ID > 0 Then
                DRATATO.mod_Functions.ShowCompanyDetail(m_DODUMENT.COMPANY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblStornedDocument_Click(sender As Object, e As EventArgs) Handles lblStornedDocument.Click
        Try
            ' Navigation to the reversed document happens only when the link is set; errors are
            ' ignored.
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub lblStornedByDocument_Click(sender As Object, e As EventArgs) Handles lblStornedByDocument.Click
        Try
            ' Navigation to the reversing document happens only when that link is set.
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblBill_Click(sender As Object, e As EventArgs)
        ' Passes BILL_ID with no check.
        ShowBillDetail(m_DODUMENT.BILL_ID)
    End Sub

    Private Sub lblSO_Click(sender As Object, e As EventArgs)
        ' Passes SO_ID with no check.
        ShowSellerOrderDetail(m_DODUMENT.SO_ID)
    End Sub

    ''' <summary>
    ''' Picks the incoming warehouse from a list dialog. Name, ID and label are updated only when
    ''' the chosen SKL_ID differs from the current one, and nothing changes when the dialog is
    ''' cancelled or no row is active.
    ''' </summary>
    Private Sub btnListaSkladista_ULAZ_Click(sender As Object, e As EventArgs) Handles btnListaSkladista_ULAZ.Click
        Try
            Dim frm_R_SKL As New frm_RM_SkladisteLista(True, 3)
            If frm_R_SKL.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not frm_R_SKL.grdItems.ActiveRow Is Nothing Then
                    If Not m_DODUMENT.SKLADISTE_ID_2 = DRATATO.GetValue(frm_R_SKL.grdItems.ActiveRow, "SKL_ID") Then

                        m_DODUMENT.SKLADISTE_NAME_2 = DRATATO.GetValue(frm_R_SKL.grdItems.ActiveRow, "SKL_NAME")
                        m_DODUMENT.SKLADISTE_ID_2 = DRATATO.GetValue(frm_R_SKL.grdItems.ActiveRow, "SKL_ID")

                        lblSKLADISTE_ULAZ.Text = m_DODUMENT.SKLADISTE_NAME_2
                    End If
                End If
            End If
            frm_R_SKL.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnArticleList_Click(sender As Object, e As EventArgs) Handles btnArticleList.Click
        Try
            ' Opens the article list with the default search field 3 and article type 5.
            OpenArticalList(False, 3, "", 5)
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' True until the first OpenArticalList call reaches the end of its Try block, and then False
    ''' for later calls.
    ''' </summary>
    Dim ART_LIST_SHOW_FIRST As Boolean = True

    ''' <summary>
    ''' The list form is built once and cached in m_FRM_LIST_ARTICALS; later calls only reset its
    ''' filter and edit flags through SetTXT_Filter.
    ''' </summary>
    Private Sub OpenArticalList(Optional ByVal ExitAfterSelect As Boolean = False, Optional ByVal iSearchFild As Integer = 3, Optional ByVal sSearchTxt As String = "", Optional ByVal iArtType As Integer = 5)
        Dim bCanEdit As Boolean
        Try
            ' And binds tighter than Or, so editing is allowed in mode 3 whatever the setting, or
            ' in mode 1 only when RM_ALLOW_EDIT is on. Mode 3 with the setting off still gives
            ' True.
            If m_mode = 3 Or m_mode = 1 And My.Settings.RM_ALLOW_EDIT = True Then
                bCanEdit = True
            End If


            If m_FRM_LIST_ARTICALS Is Nothing Then
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(iArtType, False, bCanEdit, -1, False, False, ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt, True, "", False, 2, False)
            Else
                m_FRM_LIST_ARTICALS.SetTXT_Filter(sSearchTxt, False, bCanEdit, ExitAfterSelect, iArtType)
            End If
            m_FRM_LIST_ARTICALS.ShowDialog()
            ' If articles were changed in the list, the product value list is reloaded so the grid
            ' can offer them.
            If m_FRM_LIST_ARTICALS.ISChanged Then
                LoadProductsValueList()
            End If

            ART_LIST_SHOW_FIRST = False

            ' With a fixed add-row on top, a new row is opened in edit mode so the next item can
            ' be typed at once.
            If grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop Then
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AddNewRow, False, False)
                EnterEditModeOnAddRow()
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds articles from a stock report. The user needs the warehouse administration right, the
    ''' form must not be in view mode 2, and both warehouses must be set, the outgoing one being
    ''' checked first. The report lists stock of the incoming warehouse as of the end of today, and
    ''' each chosen row goes to AddArticle.
    ''' </summary>
    Private Sub btnAutoImport_Click(sender As Object, e As EventArgs) Handles btnAutoImport.Click
        Try
            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If m_mode = 2 Then
                Exit Sub
            End If
            Dim bOK As Boolean = True
            Dim sErrMes As String = ""
            If m_DODUMENT.SKLADISTE_ID = 0 Then
                sErrMes = "Unesite izlazno skladište!"
                btnListaSkladista_IZLAZ.Focus()
                bOK = False
            ElseIf m_DODUMENT.SKLADISTE_ID_2 = 0 Then
                sErrMes = "Unesite ulazno skladište!"
                btnListaSkladista_ULAZ.Focus()
                bOK = False
            End If
            If bOK = False And Not sErrMes = "" Then
                MessageBox.Show(sErrMes, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' An Enter keystroke is sent to the active window after the message closes.
                SendKeys.Send("{ENTER}")
                Exit Sub
            End If

            Dim OPT As New BASE_FILTER
            ' DateToMaxHour(Now) makes the report include all of today's movements.
            OPT.DateFrom = Mod_Main.DateToMaxHour(Now)
            OPT.SKLADISTE_ID = m_DODUMENT.SKLADISTE_ID_2
            OPT.SKLADISTE = m_DODUMENT.SKLADISTE_NAME_2
            OPT.INDEX = 1

            Dim frm_R_N As New frm_RM_IZV_SkladisteNoNabPrice(OPT, True, True, False, False)
            If frm_R_N.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim iART_ID As Integer
                Dim dSTANJE As Double

                For i As Integer = 0 To frm_R_N.CHOSED_ROWS.Count - 1
                    Try
                        iART_ID = DRATATO.GetValue(frm_R_N.CHOSED_ROWS.Item(i), "ART_ID")
                        dSTANJE = DRATATO.GetValue(frm_R_N.CHOSED_ROWS.Item(i), "STANJE")
                        ' A negative stock is added as a positive quantity, e.g. a balance of -3
                        ' adds 3 units. A row that fails is reported and the loop goes on with the next.
                        AddArticle(iART_ID, Math.Abs(dSTANJE))
                    Catch ex As Exception
                        DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next

            End If
            ' The report form is released whether or not rows were chosen.
            frm_R_N.Dispose()

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each click on btnFilter flips this flag.
    ''' </summary>
    Dim FILTER_ACTIVE As Boolean = False
    ''' <summary>
    ''' Turning filtering on shows a filter row in the grid. Turning it off hides the row and clears
    ''' the column filters of every band, so rows hidden by a filter show again.
    ''' </summary>
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        Try

            FILTER_ACTIVE = Not (FILTER_ACTIVE)
            If FILTER_ACTIVE Then
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
                grdStavke.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Override.FilterOperatorDefaultValue = FilterOperatorDefaultValue.All
                grdStavke.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
            Else
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER
                grdStavke.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                grdStavke.DisplayLayout.Override.FilterOperatorDefaultValue = FilterOperatorDefaultValue.All
                grdStavke.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
                Dim bnd As UltraGridBand
                For Each bnd In grdStavke.DisplayLayout.Bands
                    bnd.ColumnFilters.ClearAllFilters()
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works only in view mode 2 and only on a document that CanEdit_RM_Document accepts. It runs
    ''' RM_SKL_RECALC_NC_BY_ID for the document header ID and then calls RefreshData so the form
    ''' shows the recalculated values.
    ''' </summary>
    Private Sub btnRecalculate_PRICES_Click(sender As Object, e As EventArgs) Handles btnRecalculate_PRICES.Click
        Try
            If Not m_mode = 2 Then Exit Sub
            If Not CanEdit_RM_Document(m_DODUMENT, True) Then Exit Sub

            Dim bf As New BASE_FILTER
            bf.ID = m_DODUMENT.DOC_ZAGLAVLJE_ID

            Dim db As New DAL_DB_SKLADISTA(G_ConString)
            db.RM_SKL_RECALC_NC_BY_ID(bf)

            RefreshData()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class
