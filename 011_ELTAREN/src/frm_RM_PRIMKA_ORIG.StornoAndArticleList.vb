' Drives a document-entry form: a rights-checked constructor, reversing (storno) an existing
' document, choosing articles, item-grid events, and the print, bulk-discount and incoming-invoice
' actions. StornDocument puts the form into add mode and copies the header links of the source
' document into m_DODUMENT. It then rebuilds the item and dependent-cost tables with negated
' quantities and amounts, and recalculates the totals. The article list dialog is built once, kept
' in m_FRM_LIST_ARTICALS and reused. Label and declaration printing work either on the whole
' document or on rows the user picks from a copy of its item table.
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_RM_PRIMKA_ORIG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public so the opener can read it after the form closes; this file sets it only after an
    ''' incoming-invoice dialog reports changes.
    ''' </summary>
    Public ISChanged As Boolean = False


    ''' <summary>
    ''' Passed to the article list only when that dialog is first built, and set to False after the
    ''' first showing; later openings go through SetTXT_Filter instead.
    ''' </summary>
    Private ART_LIST_SHOW_FIRST As Boolean = True

    Private FILTER_ACTIVE As Boolean = False

    Private m_FileCount As Integer = 0


    Public Sub New()
        ' Admin users pass even without the primka-administration right.
        If Not (G_Korisnik_Logged.USR_CAN_ADMINISTRATE_PRIMKE Or G_Korisnik_Logged.IsAdmin) Then
            MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The form is disposed before InitializeComponent runs, so its controls are never
            ' created when the rights check fails.
            Me.Dispose()
            Exit Sub
        End If

        InitializeComponent()
        ' The local setting is applied only after the controls exist.
        If G_Postavke_LOCAL.RM_FORM_MAXIMIZED Then
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

#Region "Grid ZAVISNI STAVKE"


    Private Sub grdZavisni_ClickCellButton(sender As Object, e As CellEventArgs) Handles grdZavisni.ClickCellButton
        Try
            ' A row is only flagged DELETED rather than removed from the table, so the row stays
            ' in the data source with the flag set.
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
                grdZavisni.Focus()
                ' Focusing the grid first ends any edit in progress, and UpdateData then pushes
                ' the changed flag to the bound data source.
                grdZavisni.UpdateData()
            End If

        Catch ex As Exception

        End Try
    End Sub


    Private Sub grdZavisni_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdZavisni.InitializeLayout
        Try
            SetDataGridAppearence_TROSKOVI()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    Private Sub btnRedistribute_Click(sender As Object, e As EventArgs) Handles btnRedistribute.Click
        RedistributeZvisniTrosak()
    End Sub

    Private Sub btnStorn_Click(sender As Object, e As EventArgs) Handles btnStorn.Click
        Try
            ' Nothing happens unless the document may still be edited; the False argument is
            ' passed through to that check as it stands.
            If Not mod_Functions.CanEdit_RM_Document(m_DODUMENT, False) Then Return

            ' A document already reversed by another one, or one that is itself a reversal, cannot
            ' be reversed again; the user is only offered the linked document.
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                If MessageBox.Show("Dokument je već storniran dokumentom " + m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL + "!" + vbNewLine +
                                "Želite li otvoriti stornirani račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    mod_Functions.Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
                End If
            ElseIf m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                If MessageBox.Show("Dokument je sam storno dokumenta!" + vbNewLine +
                                    "Želite li otvoriti račun koji je storniran ovim računom?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    mod_Functions.Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
                End If
            Else
                ' Only a document with neither storno link gets here.
                StornDocument(m_DODUMENT)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a reversal of oDocument in this form without saving it. The form is cleared into add
    ''' mode, and header fields that tie the new document to the same company, contact, warehouse,
    ''' partner document and seller order are copied. Every item and dependent cost is then re-added
    ''' with its quantity and amount negated, and the totals are recalculated. Any exception outside
    ''' the per-row handlers is shown and ends the build.
    ''' </summary>
    Public Sub StornDocument(ByVal oDocument As RM_Document)
        Try


            'izbrisi zav troskove
            'izbrisi stavke
            ClearControls()
            ' Add mode makes the result a new document.
            SetMode(DRATATO.mod_Global.RECORD_MODE.RM_ADD)
            m_ds_Stavke.Rows.Clear()
            m_ds_ZavisniTroskovi.Rows.Clear()

            ' The reversal is dated now, but it keeps the supplier document date of the original.
            dtDateDocument.Value = Now

            m_DODUMENT.COMPANY_ID = oDocument.COMPANY_ID
            m_DODUMENT.CONTACT_ID = oDocument.CONTACT_ID
            m_DODUMENT.SKLADISTE_ID = oDocument.SKLADISTE_ID
            m_DODUMENT.PARTNER_DOCUMENT_NAZIV = oDocument.PARTNER_DOCUMENT_NAZIV
            m_DODUMENT.DATE_PARTNER_DOCUMENT = oDocument.DATE_PARTNER_DOCUMENT

            m_DODUMENT.SO_ID = oDocument.SO_ID
            m_DODUMENT.SO_LABEL = oDocument.SO_LABEL

            lblCompany.Text = oDocument.COMPANY_NAME
            lblContact.Text = oDocument.CONTACT_NAME
            lblSKLADISTA.Text = oDocument.SKLADISTE_NAME

            dtDateDobavljac.Value = oDocument.DATE_PARTNER_DOCUMENT

            txtDescription.Text = "Storno dokumenta: " + oDocument.DOC_ZAGLAVLJE_LABEL

            lblStornedDocument.Text = oDocument.DOC_ZAGLAVLJE_LABEL
            ' Links the new document to the one it reverses; lblStornedDocument_Click uses this ID
            ' to open the original.
            m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID = oDocument.DOC_ZAGLAVLJE_ID


            grdStavke_InitializeLayout(Nothing, Nothing)

            Dim row_ID As Integer
            Dim iARTICAL_ID As Integer
            ' An empty item table adds no rows; recalculation still runs afterwards.
            For row_ID = 0 To oDocument.dtStavke.Rows.Count - 1
                Try
                    ' FIN_Artical is loaded from the current article so that selling price, retail
                    ' price, tax and packaging reflect the article now, not the values stored on
                    ' the original.
                    iARTICAL_ID = oDocument.dtStavke.Rows(row_ID)("SDS_ART_ID")
                    Dim oArtical As New FIN_Artical(iARTICAL_ID)
                    ' The row is added to the table only after its fields are filled. If a field
                    ' throws, the per-row Catch shows the message and the row is left out.
                    Dim oRowNEW = m_ds_Stavke.NewRow()
                    oRowNEW("NAZIV") = oDocument.dtStavke.Rows(row_ID)("ART_NAZIV")
                    oRowNEW("OPIS") = oDocument.dtStavke.Rows(row_ID)("SDS_STAVKA_OPIS")
                    oRowNEW("ARTIKAL_ID") = oDocument.dtStavke.Rows(row_ID)("SDS_ART_ID")
                    oRowNEW("CODE") = oDocument.dtStavke.Rows(row_ID)("ART_SIFRA")
                    oRowNEW("KPD") = DRATATO.mod_Global.GetStringValue(oDocument.dtStavke.Rows(row_ID), "ART_SIFRA_KPD")

                    ' Only the quantity is negated; unit prices stay positive. Example: SDS_COUNT
                    ' 5 gives QUANTITY -5.
                    oRowNEW("QUANTITY") = -oDocument.dtStavke.Rows(row_ID)("SDS_COUNT")
                    oRowNEW("RABAT") = oDocument.dtStavke.Rows(row_ID)("SDS_DISCOUNT")
                    oRowNEW("JED_MJERE") = oDocument.dtStavke.Rows(row_ID)("SDS_MJERA")
                    oRowNEW("PRICE") = DRATATO.mod_Global.GetValue(oDocument.dtStavke.Rows(row_ID), "SDS_PRICE_JED")
                    ' Discounted unit price: PRICE 100 with RABAT 10 gives 100 - (100*10)/100 =
                    ' 90.
                    oRowNEW("PRICE_RABAT") = oRowNEW("PRICE") - ((oRowNEW("PRICE") * oRowNEW("RABAT")) / 100)
                    oRowNEW("PRICE_ZAV") = DRATATO.mod_Global.GetValue(oDocument.dtStavke.Rows(row_ID), "SDS_PRICE_JED_ZAVISNI")
                    oRowNEW("PRICE_TOT") = DRATATO.mod_Global.GetValue(oDocument.dtStavke.Rows(row_ID), "SDS_PRICE_JED_TOTAL")
                    ' Totals are negated explicitly: PRICE_TOT 10 and SDS_COUNT 5 give TOTAL -50;
                    ' TOTAL_ZAV follows the same rule with PRICE_ZAV.
                    oRowNEW("TOTAL") = -oRowNEW("PRICE_TOT") * DRATATO.mod_Global.GetValue(oDocument.dtStavke.Rows(row_ID), "SDS_COUNT")
                    oRowNEW("TOTAL_ZAV") = -oRowNEW("PRICE_ZAV") * DRATATO.mod_Global.GetValue(oDocument.dtStavke.Rows(row_ID), "SDS_COUNT")

                    oRowNEW("PRICE_JED_PRODAJNI") = oArtical.PRICE
                    oRowNEW("PRICE_JED_PRODAJNI_MPC") = oArtical.MPC

                    oRowNEW("PN") = oArtical.POVRATNA_NAKNADA
                    oRowNEW("PAKIRANJE") = oArtical.ART_PAKIRANJE

                    oRowNEW("PDV") = oArtical.TAX_value
                    oRowNEW("PDV_ID") = oArtical.TAXES_ID
                    oRowNEW("ART_IS_KOMISIJA") = oArtical.IS_KOMISIJA
                    oRowNEW("PAKIRANJE") = oArtical.ART_PAKIRANJE
                    ' PAK_PRICE is the price of a whole package: PAKIRANJE 6 at PRICE 2 gives 12.
                    oRowNEW("PAK_PRICE") = oRowNEW("PAKIRANJE") * oRowNEW("PRICE")
                    ' Because QUANTITY is already negative, PAK_NUM is negative too: -12 with
                    ' PAKIRANJE 6 gives -2.
                    oRowNEW("PAK_NUM") = oRowNEW("QUANTITY") / oRowNEW("PAKIRANJE")

                    ' Margin in percent of the current selling price over the original total unit
                    ' cost: a selling price of 12 on PRICE_TOT 10 gives (12/10)*100-100 = 20.
                    oRowNEW("MARZA") = (((oRowNEW("PRICE_JED_PRODAJNI") / oRowNEW("PRICE_TOT")) * 100) - 100)
                    ' TOTAL_MPC uses the negated quantity, so a retail price of 15 on QUANTITY -5
                    ' gives -75.
                    oRowNEW("TOTAL_MPC") = oRowNEW("PRICE_JED_PRODAJNI_MPC") * oRowNEW("QUANTITY")
                    oRowNEW("DELETED") = False
                    oRowNEW("DELETE") = "BRIŠI"
                    m_ds_Stavke.Rows.Add(oRowNEW)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next


            ' Dependent costs are optional on the source document; when the table is Nothing, only
            ' the items are reversed.
            If Not oDocument.dtZavisniTroskovi Is Nothing Then
                'dodaj zavisne troskove
                For row_ID = 0 To oDocument.dtZavisniTroskovi.Rows.Count - 1
                    Try
                        ' Unlike the item loop, Rows.Add() puts the row in the table before it is
                        ' filled. A failure while filling it leaves a partly filled row behind.
                        Dim oRowNEW = m_ds_ZavisniTroskovi.Rows.Add()

                        oRowNEW("OPIS") = DRATATO.mod_Global.GetValue(oDocument.dtZavisniTroskovi.Rows(row_ID), "SDZ_OPIS")
                        ' Each dependent cost amount is negated in the same way as the item
                        ' totals.
                        oRowNEW("PRICE") = -DRATATO.mod_Global.GetValue(oDocument.dtZavisniTroskovi.Rows(row_ID), "SDZ_PRICE")
                        oRowNEW("DELETED") = False
                        oRowNEW("DELETE") = "BRIŠI"

                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
            End If

            ' Recalculation runs after both tables are filled, with or without a dependent-cost
            ' table.
            Recalculate_Document_Data()
            'grid stavke
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Any failure while opening the contact is ignored, and so are the failures in the other label
    ''' handlers below.
    ''' </summary>
    Private Sub lblContact_Click(sender As Object, e As EventArgs) Handles lblContact.Click
        Try
            If Not m_DODUMENT.CONTACT_ID.Equals(New Guid) Then
                DRATATO.mod_Functions.ShowContactDetail(m_DODUMENT.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblCompany_Click(sender As Object, e As EventArgs) Handles lblCompany.Click
        Try
            ' A company ID of zero or less means no company is set, so there is nothing to open.
            If m_DODUMENT.COMPANY_ID > 0 Then
                DRATATO.mod_Functions.ShowCompanyDetail(m_DODUMENT.COMPANY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblStornedDocument_Click(sender As Object, e As EventArgs) Handles lblStornedDocument.Click
        Try
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                mod_Functions.Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblStornedByDocument_Click(sender As Object, e As EventArgs) Handles lblStornedByDocument.Click
        Try
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                mod_Functions.Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

#Region "ADD ARTICAL"

    ' ######################  DODAVANJE ARTIKALA

    Private Sub btnArticleList_Click(sender As Object, e As EventArgs) Handles btnArticleList.Click
        Try
            OpenArticalList()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the shared article list as a modal dialog, then puts the item grid into a
    ''' ready-to-type state. When ExitAfterSelect is set, the price cell of the active row is put
    ''' into edit mode. Otherwise the add row is entered, unless the form is in preview mode. The
    ''' search field, search text and article type are forwarded to the list.
    ''' </summary>
    Private Sub OpenArticalList(Optional ExitAfterSelect As Boolean = False, Optional iSearchFild As Integer = 3, Optional sSearchTxt As String = "", Optional iArtType As Integer = 5)
        Dim bISEdit As Boolean
        Try

            ' Articles may be edited from the list in add mode always, and in edit mode only when
            ' the RM_ALLOW_EDIT setting is on; otherwise bISEdit stays False.
            If m_mode = DRATATO.mod_Global.RECORD_MODE.RM_ADD Or (m_mode = DRATATO.mod_Global.RECORD_MODE.RM_EDIT And My.Settings.RM_ALLOW_EDIT = True) Then
                bISEdit = True
            End If

            ' The dialog is built only once and kept for later calls; later calls just reset its
            ' filter, edit flag, exit behaviour and article type.
            If m_FRM_LIST_ARTICALS Is Nothing Then
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(iArtType, False, bISEdit, -1, False, False, ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt, True, "", False, 6, False)
            Else
                m_FRM_LIST_ARTICALS.SetTXT_Filter(sSearchTxt, False, bISEdit, ExitAfterSelect, iArtType)
            End If

            ' The hide-zeros filter is cleared on every opening, whatever the user left it at last
            ' time.
            m_FRM_LIST_ARTICALS.cbHideZeros.Checked = False
            m_FRM_LIST_ARTICALS.ShowDialog()

            ' When the list reports changed articles, the product value list is reloaded so the
            ' grid's article choices match.
            If m_FRM_LIST_ARTICALS.ISChanged Then
                LoadProductsValueList()
            End If
            ART_LIST_SHOW_FIRST = False

            grdStavke.Focus()

            If m_mode <> DRATATO.mod_Global.RECORD_MODE.RM_PREVIEW Then
                If ExitAfterSelect Then
                    Dim oCellToActivate As UltraGridCell
                    If G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_PRIMKA Then
                        ' The cell that receives focus follows the SHOW_PAKIRANJA_IN_PRIMKA
                        ' setting: the package price when packaging is shown, otherwise the unit
                        ' price. If there is no active row, the exception is shown by the Catch
                        ' below.
                        oCellToActivate = grdStavke.ActiveRow.Cells("PAK_PRICE")
                    Else
                        oCellToActivate = grdStavke.ActiveRow.Cells("PRICE")
                    End If
                    grdStavke.ActiveCell = oCellToActivate
                    grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                    grdStavke.PerformAction(UltraGridAction.ActivateCell, False, False)
                Else
                    EnterEditModeOnAddRow()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region


#Region "Grid  STAVKE"


    ''' <summary>
    ''' A value the grid cannot store is replaced with 0, and the totals are recalculated. Setting
    ''' e.Cancel stops the grid from showing its own error message.
    ''' </summary>
    Private Sub grdStavke_Error(sender As Object, e As ErrorEventArgs) Handles grdStavke.Error
        Try
            e.DataErrorInfo.Cell.Value = 0
            Recalculate_Document_Data()
            e.Cancel = True
        Catch ex As Exception

        End Try
    End Sub



    Private Sub btnIspisEtiketa_Click(sender As Object, e As EventArgs) Handles btnIspisEtiketa_ALL.Click
        Try

            ' A copy is handed to the selection dialog, so choices made there do not touch the
            ' document's own item table; only the rows returned in M_DT are printed.
            Dim dtr = m_DODUMENT.dtStavke.Copy()
            Dim DialogItemGrid = New DRATATO.frm_ITEM_GRID(DRATATO.frm_ITEM_GRID.FORM_MODE.Lager_Artikli, dtr, False, True)
            If DialogItemGrid.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim frm As New frm_MP_ETIKETA
                frm.LoadKalkulacija(m_DODUMENT, True, DialogItemGrid.M_DT)
                frm.ShowDialog()
                frm.Dispose()
            End If
            DialogItemGrid.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnGridSettings_Click(sender As Object, e As EventArgs) Handles btnGridSettings.Click
        Try
            Dim fromSettings As New frm_GRID_SETTINGS(False)
            If fromSettings.ShowDialog = Windows.Forms.DialogResult.OK Then
                SetDataGridAppearence_STAVKE()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSendMail_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Prints labels for the whole document, with no row selection.
    ''' </summary>
    Private Sub btnIspisEtiketa_Click_1(sender As Object, e As EventArgs) Handles btnIspisEtiketa.Click
        Try
            Dim frm As New frm_MP_ETIKETA
            frm.LoadKalkulacija(m_DODUMENT, False, Nothing)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDiscount_Click(sender As Object, e As EventArgs) Handles btnDiscount.Click
        Try
            ' When the RABAT column is disabled the button does nothing, so bulk discount follows
            ' the same rule as editing a single discount.
            If grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.Disabled Then Return

            Dim RabatBox As New DRATATO.frm_HELP_NUMERIC_orig("Unesite iznos željenog popusta na sve stavke!", 0, True, 2, False)
            If RabatBox.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The chosen discount overwrites RABAT on every grid row, including rows that
                ' already had a different discount.
                For i = 0 To grdStavke.Rows.Count - 1
                    grdStavke.Rows(i).Cells("RABAT").Value = RabatBox.CHOSED_VALUE
                Next
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

    Private Sub btnIspisDeklaracija_ALL_Click(sender As Object, e As EventArgs) Handles btnIspisDeklaracija_ALL.Click
        Try

            ' As with labels, the selection dialog works on a copy of the item table, and only the
            ' rows it returns go to the declaration.
            Dim dtr = m_DODUMENT.dtStavke.Copy()
            Dim DialogItemGrid = New DRATATO.frm_ITEM_GRID(DRATATO.frm_ITEM_GRID.FORM_MODE.Lager_Artikli, dtr, False, True)
            If DialogItemGrid.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim frm As New frm_MP_DEKLARACIJA()
                frm.LoadKalkulacija(m_DODUMENT, True, DialogItemGrid.M_DT)
                frm.ShowDialog()
                frm.Dispose()
            End If
            DialogItemGrid.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnIspisDeklaracija_Click(sender As Object, e As EventArgs) Handles btnIspisDeklaracija.Click
        Try
            Dim frm As New frm_MP_DEKLARACIJA()
            frm.LoadKalkulacija(m_DODUMENT, False, Nothing)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnUlazniRačun_Click(sender As Object, e As EventArgs) Handles btnUlazniRačun.Click
        Dim ofrm As frm_FIN_UlazniRacun = Nothing
        Try
            ' At least one of the two licence modules must be registered before an incoming
            ' invoice can be opened or created.
            If Not G_LicenceStruct.IS_Prodaja_Registered And Not G_LicenceStruct.IS_Maloprodaja_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' A document marked as a delivery note cannot have an incoming invoice, so neither
            ' opening nor creating one is offered.
            If cbOtpremnica.Checked Then
                MessageBox.Show("Nije dozvoljeno da je dukument 'Otpremnica' ukoliko je za isti kreiran 'Ulazni račun'!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' Only one incoming invoice per document: when an ID exists, the user can only
                ' open it.
                If m_DODUMENT.ULAZNI_RACUN_ID > 0 Then
                    If MessageBox.Show("Iz naloga je već kreiran ulazni račun " + m_DODUMENT.ULAZNI_RACUN_LABEL + "!" + vbNewLine +
                                        "Želite li ga otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        mod_Functions.ShowUlazniRacunDetail(m_DODUMENT.ULAZNI_RACUN_ID)
                    End If
                Else
                    ofrm = New frm_FIN_UlazniRacun
                    ofrm.LoadPrimka(m_DODUMENT)
                    ofrm.ShowDialog()
                    ' The form reloads its data, and reports a change to its own opener, only when
                    ' the invoice dialog says it changed something.
                    If ofrm.ISChanged Then
                        RefreshData()
                        ISChanged = True
                    End If
                    ofrm.Dispose()
                End If
            End If
        Catch ex As Exception
            ' The invoice form is also disposed on failure, since the normal Dispose call is
            ' skipped when an exception is thrown.
            If ofrm IsNot Nothing Then ofrm.Dispose()
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblUL_RN_LABEL_Click(sender As Object, e As EventArgs) Handles lblUL_RN_LABEL.Click
        Try
            If Not G_LicenceStruct.IS_Prodaja_Registered And Not G_LicenceStruct.IS_Maloprodaja_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If m_DODUMENT.ULAZNI_RACUN_ID > 0 Then
                ' The data is reloaded only when the detail view reports a change.
                If mod_Functions.ShowUlazniRacunDetail(m_DODUMENT.ULAZNI_RACUN_ID) Then
                    RefreshData()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblSO_Click_1(sender As Object, e As EventArgs) Handles lblSO.Click
        ' Unlike the other label handlers, these two have no Try block and no ID check, so the ID
        ' is passed on as it is.
        mod_Functions.ShowSellerOrderDetail(m_DODUMENT.SO_ID)
    End Sub
    Private Sub lblWO_Click(sender As Object, e As EventArgs) Handles lblWO.Click
        mod_Functions.ShowWorkOrderDetail(m_DODUMENT.WO_ID)
    End Sub
End Class
