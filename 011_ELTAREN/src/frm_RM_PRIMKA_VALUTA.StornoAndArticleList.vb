' Builds reversing documents, opens the article list and runs the item-related actions of the
' document form, including label and declaration printing, a bulk discount, incoming invoice
' creation and file import. The handlers share form fields: m_DODUMENT holds the current document,
' m_ds_Stavke and m_ds_ZavisniTroskovi hold the item and dependent-cost rows, and m_mode decides
' what may be edited or skipped. StornDocument clears the form, copies the header of a source
' document and refills both tables with negated quantities and costs. It then calls
' Recalculate_Document_Data, so the totals are derived from the new rows. Most handlers report
' exceptions through SHOW_EXCEPTION_MESSAGE, while the label-click handlers discard them.
Imports DRATATO
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_RM_PRIMKA_VALUTA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each time the dependent-cost grid lays itself out, it reapplies the cost grid appearance.
    ''' </summary>
    Private Sub grdZavisni_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdZavisni.InitializeLayout
        Try
            SetDataGridAppearence_TROSKOVI()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Gives a new cost row PART_OF_BILL = 1 when the template has no value. An existing value is
    ''' kept, and any error is ignored.
    ''' </summary>
    Private Sub grdZavisni_InitializeTemplateAddRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeTemplateAddRowEventArgs) Handles grdZavisni.InitializeTemplateAddRow
        Try
            If e.TemplateAddRow.Cells("PART_OF_BILL").Value Is Nothing Then e.TemplateAddRow.Cells("PART_OF_BILL").Value = 1
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnRedistribute_Click(sender As Object, e As EventArgs) Handles btnRedistribute.Click
        RedistributeZvisniTrosak()
    End Sub

    ''' <summary>
    ''' The edit permission check comes first. After that, exactly one of three paths runs: the
    ''' document is already reversed by another one, it is itself a reversal, or a new reversal is
    ''' built from it.
    ''' </summary>
    Private Sub btnStorn_Click(sender As Object, e As EventArgs) Handles btnStorn.Click
        Try
            If Not CanEdit_RM_Document(Me.m_DODUMENT, False) Then Exit Sub

            ' A positive STORNED_BY id means a reversal already exists. The user is only offered
            ' that document, so a second reversal cannot start from here.
            If m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                If MessageBox.Show("Dokument je već storniran dokumentom " & m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_LABEL & "!" & vbNewLine & "Želite li otvoriti stornirani račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    mod_Functions.Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
                End If
            ElseIf m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                If MessageBox.Show("Dokument je sam storno dokumenta!" & vbNewLine & "Želite li otvoriti račun koji je storniran ovim računom?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    mod_Functions.Show_RM_DocumentDetail(m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
                End If
            Else
                StornDocument(m_DODUMENT)
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Tables and controls are cleared before the copy begins, so no rows from the previous
    ''' document mix with the reversed ones.
    ''' </summary>
    Sub StornDocument(oDocument As RM_Document)
        Try
            ClearControls()
            SetMode(3)
            m_ds_Stavke.Rows.Clear()
            m_ds_ZavisniTroskovi.Rows.Clear()

            ' The new document is dated now, while the supplier document date is copied from the
            ' source unchanged.
            dtDateDocument.Value = Now
            m_DODUMENT.COMPANY_ID = oDocument.COMPANY_ID
            m_DODUMENT.CONTACT_ID = oDocument.CONTACT_ID
            m_DODUMENT.SKLADISTE_ID = oDocument.SKLADISTE_ID
            m_DODUMENT.PARTNER_DOCUMENT_NAZIV = oDocument.PARTNER_DOCUMENT_NAZIV
            m_DODUMENT.DATE_PARTNER_DOCUMENT = oDocument.DATE_PARTNER_DOCUMENT
            m_DODUMENT.SO_ID = oDocument.SO_ID
            m_DODUMENT.SO_LABEL = oDocument.SO_LABEL

            Me.lblCompany.Text = oDocument.COMPANY_NAME
            Me.lblContact.Text = oDocument.CONTACT_NAME
            Me.lblSKLADISTA.Text = oDocument.SKLADISTE_NAME
            Me.dtDateDobavljac.Value = oDocument.DATE_PARTNER_DOCUMENT

            Me.txtDescription.Text = "Storno dokumenta: " & oDocument.DOC_ZAGLAVLJE_LABEL
            Me.lblStornedDocument.Text = oDocument.DOC_ZAGLAVLJE_LABEL

            ' Links the new document to the one it reverses. Both lblStornedDocument_Click and the
            ' reversal checks in btnStorn_Click read this id.
            m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID = oDocument.DOC_ZAGLAVLJE_ID

            '1sve stavke
            grdStavke_InitializeLayout(Nothing, Nothing)

            For rowIDX = 0 To oDocument.dtStavke.Rows.Count - 1
                Try
                    Dim iArtId As Integer = oDocument.dtStavke.Rows(rowIDX)("SDS_ART_ID")
                    Dim oArtical As New FIN_Artical(iArtId)
                    ' The row goes into the table only after its last field is set. If a line in
                    ' this Try fails, the row is left out, the message is shown and the loop
                    ' moves on.
                    Dim row As System.Data.DataRow = m_ds_Stavke.NewRow()
                    row("NAZIV") = oDocument.dtStavke.Rows(rowIDX)("ART_NAZIV")
                    row("OPIS") = oDocument.dtStavke.Rows(rowIDX)("SDS_STAVKA_OPIS")
                    row("ARTIKAL_ID") = oDocument.dtStavke.Rows(rowIDX)("SDS_ART_ID")
                    row("CODE") = oDocument.dtStavke.Rows(rowIDX)("ART_SIFRA")
                    ' Quantity is negated, so a source count of 5 becomes -5 and the line cancels
                    ' the original.
                    row("QUANTITY") = -oDocument.dtStavke.Rows(rowIDX)("SDS_COUNT")
                    row("RABAT") = oDocument.dtStavke.Rows(rowIDX)("SDS_DISCOUNT")
                    row("JED_MJERE") = oDocument.dtStavke.Rows(rowIDX)("SDS_MJERA")
                    row("PRICE") = GetValue(oDocument.dtStavke.Rows(rowIDX), "SDS_PRICE_JED")
                    ' Unit price after the percentage discount. For example, PRICE 10 and RABAT 20
                    ' give 10 - 10*20/100 = 8.
                    row("PRICE_RABAT") = row("PRICE") - (row("PRICE") * row("RABAT") / 100)

                    row("PRICE_ZAV") = GetValue(oDocument.dtStavke.Rows(rowIDX), "SDS_PRICE_JED_ZAVISNI")
                    row("PRICE_TOT") = GetValue(oDocument.dtStavke.Rows(rowIDX), "SDS_PRICE_JED_TOTAL")

                    ' The total uses the source's positive count against a negated unit total. For
                    ' example, PRICE_TOT 12 and SDS_COUNT 5 give TOTAL -60; TOTAL_ZAV is built the
                    ' same way from PRICE_ZAV.
                    row("TOTAL") = -row("PRICE_TOT") * GetValue(oDocument.dtStavke.Rows(rowIDX), "SDS_COUNT")
                    row("TOTAL_ZAV") = -row("PRICE_ZAV") * GetValue(oDocument.dtStavke.Rows(rowIDX), "SDS_COUNT")

                    ' Selling prices, tax and packaging come from the article as it is now, not
                    ' from the source document.
                    row("PRICE_JED_PRODAJNI") = oArtical.PRICE
                    row("PRICE_JED_PRODAJNI_MPC") = oArtical.MPC
                    row("PN") = oArtical.POVRATNA_NAKNADA
                    row("PAKIRANJE") = oArtical.ART_PAKIRANJE
                    row("PDV") = oArtical.TAX_value
                    row("PDV_ID") = oArtical.TAXES_ID
                    row("ART_IS_KOMISIJA") = oArtical.IS_KOMISIJA
                    row("PAKIRANJE") = oArtical.ART_PAKIRANJE
                    row("PAK_PRICE") = row("PAKIRANJE") * row("PRICE")
                    ' Package count follows the negated quantity. For example, QUANTITY -12 with
                    ' PAKIRANJE 6 gives PAK_NUM -2.
                    row("PAK_NUM") = row("QUANTITY") / row("PAKIRANJE")
                    ' Margin percent of the selling price over the full unit cost. For example,
                    ' selling price 15 and PRICE_TOT 12 give 15/12*100 - 100 = 25.
                    row("MARZA") = ((row("PRICE_JED_PRODAJNI") / row("PRICE_TOT")) * 100) - 100
                    ' The retail total is negative because QUANTITY is already negated.
                    row("TOTAL_MPC") = row("PRICE_JED_PRODAJNI_MPC") * row("QUANTITY")
                    row("DELETED") = False
                    row("DELETE") = "BRIŠI"
                    m_ds_Stavke.Rows.Add(row)

                Catch ex As Exception
                    DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            ' Dependent costs are copied only when the source has a dependent cost table. The
            ' document totals are recalculated in either case.
            If oDocument.dtZavisniTroskovi IsNot Nothing Then
                For rowIDX = 0 To oDocument.dtZavisniTroskovi.Rows.Count - 1
                    Try
                        ' Rows.Add() with no values puts the row into the table at once. If a
                        ' later line fails, the row stays there with only the fields set so far,
                        ' unlike the item loop above.
                        Dim row As System.Data.DataRow = m_ds_ZavisniTroskovi.Rows.Add()
                        row("OPIS") = GetValue(oDocument.dtZavisniTroskovi.Rows(rowIDX), "SDZ_OPIS")
                        ' Each dependent cost is negated; a source cost of 50 becomes -50.
                        row("PRICE") = -GetValue(oDocument.dtZavisniTroskovi.Rows(rowIDX), "SDZ_PRICE")
                        row("DELETED") = False
                        row("DELETE") = "BRIŠI"
                    Catch ex As Exception
                        DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
            End If

            ' Recalculates the totals from the rebuilt tables, then makes the items grid push
            ' pending cell values into its data source.
            Recalculate_Document_Data()
            grdStavke.UpdateData()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblContact_Click(sender As Object, e As EventArgs) Handles lblContact.Click
        Try
            ' Guid.Empty stands for no contact, so the label click opens nothing in that case.
            If Not Me.m_DODUMENT.CONTACT_ID.Equals(Guid.Empty) Then
                DRATATO.mod_Functions.ShowContactDetail(Me.m_DODUMENT.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblCompany_Click(sender As Object, e As EventArgs) Handles lblCompany.Click
        Try
            If Me.m_DODUMENT.COMPANY_ID > 0 Then
                DRATATO.mod_Functions.ShowCompanyDetail(Me.m_DODUMENT.COMPANY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblStornedDocument_Click(sender As Object, e As EventArgs) Handles lblStornedDocument.Click
        Try
            If Me.m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                mod_Functions.Show_RM_DocumentDetail(Me.m_DODUMENT.DOC_ZAGLAVLJE_STORNED_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblStornedByDocument_Click(sender As Object, e As EventArgs) Handles lblStornedByDocument.Click
        Try
            If Me.m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID > 0 Then
                mod_Functions.Show_RM_DocumentDetail(Me.m_DODUMENT.DOC_ZAGLAVLJE_STORNED_BY_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnArticleList_Click(sender As Object, e As EventArgs) Handles btnArticleList.Click
        Try
            OpenArticalList()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the article picker. With ExitAfterSelect, it afterwards moves the cursor into the
    ''' price cell of the active row; otherwise it puts the add row into edit mode.
    ''' </summary>
    Private Sub OpenArticalList(Optional ByVal ExitAfterSelect As Boolean = False, Optional iSearchFild As Integer = 3, Optional sSearchTxt As String = "", Optional iArtType As Integer = 5)
        Dim CanEdit As Boolean
        Try
            ' CanEdit starts False. It becomes True in mode 3, or in mode 1 when the RM_ALLOW_EDIT
            ' setting is on.
            If m_mode = 3 Or (m_mode = 1 And My.Settings.RM_ALLOW_EDIT) Then CanEdit = True
            ' The picker form is kept in a field and reused. The first call builds it with
            ' ART_LIST_SHOW_FIRST, and later calls only reset its filter and edit flags.
            If m_FRM_LIST_ARTICALS Is Nothing Then
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(iArtType, False, CanEdit, -1, False, False, ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt, True, "", False, 6, False)
            Else
                m_FRM_LIST_ARTICALS.SetTXT_Filter(sSearchTxt, False, CanEdit, ExitAfterSelect, iArtType)
            End If
            m_FRM_LIST_ARTICALS.ShowDialog()
            ' The products value list is reloaded only when the picker reports changed articles.
            If m_FRM_LIST_ARTICALS.ISChanged Then
                LoadProductsValueList()
            End If
            ' Cleared after the first showing, so ART_LIST_SHOW_FIRST reaches only the form
            ' constructor call.
            ART_LIST_SHOW_FIRST = False

            Me.grdStavke.Focus()

            ' In mode 2 no grid cell is activated after the picker closes.
            If m_mode <> 2 Then
                If ExitAfterSelect Then
                    'Selektirani je artikal, dovaljaj se u celiju!
                    Dim oCell As UltraGridCell
                    ' The setting decides which price the user types next: the package price when
                    ' packages are shown, otherwise the unit currency price.
                    If G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_PRIMKA Then
                        oCell = Me.grdStavke.ActiveRow.Cells("PAK_PRICE")
                    Else
                        oCell = Me.grdStavke.ActiveRow.Cells("PRICE_JED_VALUTA")
                    End If

                    Me.grdStavke.ActiveCell = oCell
                    ' The cell is activated first, because EnterEditMode acts on the active cell.
                    Me.grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ActivateCell, False, False)
                    Me.grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
                Else
                    EnterEditModeOnAddRow()
                End If
            End If


        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_Error(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles grdStavke.Error
        Try
            ' Cancel the error and select the cell.
            e.DataErrorInfo.Cell.Value = 0 'reset vrijednosti
            Recalculate_Document_Data() ' Ponovno izračunaj totale
            ' Setting Cancel stops the grid from showing its own error message after the value has
            ' been zeroed and the totals rebuilt.
            e.Cancel = True
        Catch ex As Exception
        End Try

    End Sub

    Private Sub btnIspisEtiketa_Click(sender As Object, e As EventArgs) Handles btnIspisEtiketa_ALL.Click
        Try
            ' The picker gets a copy of the item table, so its selection work does not touch the
            ' rows of m_DODUMENT.
            Dim oDODUMENT_STAVKE As DataTable = m_DODUMENT.dtStavke.Copy
            Dim frmList = New frm_ITEM_GRID(16, oDODUMENT_STAVKE, False, True)
            If frmList.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim objFrmAlateIzvodi As New frm_MP_ETIKETA
                ' True with frmList.M_DT limits printing to the rows chosen in the picker. Labels
                ' are printed only when the picker returns OK.
                objFrmAlateIzvodi.LoadKalkulacija(m_DODUMENT, True, frmList.M_DT)
                objFrmAlateIzvodi.ShowDialog()
                objFrmAlateIzvodi.Dispose()
            End If

            frmList.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnGridSettings_Click(sender As Object, e As EventArgs) Handles btnGridSettings.Click
        Try
            Dim frm_GRID_SETTINGS As New frm_GRID_SETTINGS(False)
            If frm_GRID_SETTINGS.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' After the settings dialog is confirmed, the items grid appearance is reapplied
                ' so the new settings show at once.
                SetDataGridAppearence_STAVKE()
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSendMail_Click(sender As Object, e As EventArgs) Handles btnSendMail.Click

    End Sub

    Private Sub btnIspisEtiketa_Click_1(sender As Object, e As EventArgs) Handles btnIspisEtiketa.Click
        Try
            Dim objFrmAlateIzvodi As New frm_MP_ETIKETA
            ' Prints labels for the document with False and no selection table, so no picker is
            ' shown first.
            objFrmAlateIzvodi.LoadKalkulacija(m_DODUMENT, False, Nothing)
            objFrmAlateIzvodi.ShowDialog()
            objFrmAlateIzvodi.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDiscount_Click(sender As Object, e As EventArgs) Handles btnDiscount.Click
        Try
            ' When the RABAT column is read-only, the bulk discount is not offered either.
            If Me.grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Activation.NoEdit Then Exit Sub

            Dim frmPopust = New frm_HELP_NUMERIC_orig("Unesite iznos željenog popusta na sve stavke!", 0, True, 2, False)

            If frmPopust.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim row As Integer
                For row = 0 To Me.grdStavke.Rows.Count - 1
                    ' Every top-level grid row gets the same discount value, replacing any
                    ' discount it already had.
                    Me.grdStavke.Rows(row).Cells("RABAT").Value = frmPopust.CHOSED_VALUE
                Next
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnIspisDeklaracija_ALL_Click(sender As Object, e As EventArgs) Handles btnIspisDeklaracija_ALL.Click
        Try
            Dim oDODUMENT_STAVKE As DataTable = m_DODUMENT.dtStavke.Copy
            Dim frmList = New frm_ITEM_GRID(16, oDODUMENT_STAVKE, False, True)
            If frmList.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim objFrmAlateIzvodi As New frm_MP_DEKLARACIJA
                ' Same picker flow as the label printing above, but the selected rows go to the
                ' declaration form.
                objFrmAlateIzvodi.LoadKalkulacija(m_DODUMENT, True, frmList.M_DT)
                objFrmAlateIzvodi.ShowDialog()
                objFrmAlateIzvodi.Dispose()
            End If

            frmList.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnIspisDeklaracija_Click(sender As Object, e As EventArgs) Handles btnIspisDeklaracija.Click
        Try
            Dim objFrmAlateIzvodi As New frm_MP_DEKLARACIJA
            objFrmAlateIzvodi.LoadKalkulacija(m_DODUMENT, False, Nothing)
            objFrmAlateIzvodi.ShowDialog()
            objFrmAlateIzvodi.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnUlazniRačun_Click(sender As Object, e As EventArgs) Handles btnUlazniRačun.Click
        Try
            ' Uses And on the two flags, so the action is refused only when neither module is
            ' registered.
            If Not G_LicenceStruct.IS_Prodaja_Registered And Not G_LicenceStruct.IS_Maloprodaja_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' A positive ULAZNI_RACUN_ID means an invoice was already made from this document. The
            ' user may open it, and no second one is created.
            If m_DODUMENT.ULAZNI_RACUN_ID > 0 Then
                If MessageBox.Show("Iz naloga je već kreiran ulazni račun " & m_DODUMENT.ULAZNI_RACUN_LABEL & "!" & vbNewLine & "Želite li ga otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    mod_Functions.ShowUlazniRacunDetail(m_DODUMENT.ULAZNI_RACUN_ID)
                End If
            Else
                Dim frm_FIN_UlazniRacun As New frm_FIN_UlazniRacun
                frm_FIN_UlazniRacun.LoadPrimka(m_DODUMENT)
                frm_FIN_UlazniRacun.ShowDialog()
                ' After a change in the invoice form, the data is refreshed and this form is
                ' marked changed as well.
                If frm_FIN_UlazniRacun.ISChanged Then
                    RefreshData()
                    Me.ISChanged = True
                End If
                frm_FIN_UlazniRacun.Dispose()
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_ClientSizeChanged(sender As Object, e As EventArgs) Handles grdStavke.ClientSizeChanged

    End Sub

    Private Sub lblUL_RN_LABEL_Click(sender As Object, e As EventArgs) Handles lblUL_RN_LABEL.Click
        Try
            If Not G_LicenceStruct.IS_Prodaja_Registered And Not G_LicenceStruct.IS_Maloprodaja_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            If m_DODUMENT.ULAZNI_RACUN_ID > 0 Then
                ' ShowUlazniRacunDetail returns True when the invoice changed, and only then is
                ' this form refreshed.
                If mod_Functions.ShowUlazniRacunDetail(m_DODUMENT.ULAZNI_RACUN_ID) Then
                    RefreshData()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblSO_Click_1(sender As Object, e As EventArgs) Handles lblSO.Click
        ' SO_ID is passed as it is, without the positive-id check the other label handlers use.
        mod_Functions.ShowSellerOrderDetail(m_DODUMENT.SO_ID)
    End Sub

    Private Sub lblWO_Click(sender As Object, e As EventArgs) Handles lblWO.Click
        mod_Functions.ShowWorkOrderDetail(m_DODUMENT.WO_ID)
    End Sub


    Private Sub btnAutoImport_Click(sender As Object, e As EventArgs) Handles btnAutoImport.Click
        Try
            ' The order of checks is warehouse rights first, then a silent exit in mode 2, then a
            ' required warehouse.
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If Me.m_mode = 2 Then Exit Sub
            Dim can_save As Boolean = True
            Dim err_label As String = ""

            ' A warehouse id of 0 means none is chosen. Focus goes to the warehouse list button so
            ' the user can pick one.
            If Me.m_DODUMENT.SKLADISTE_ID = 0 Then
                err_label = "Unesite skladište!"
                Me.btnListaSkladista.Focus()
                can_save = False
            End If

            If Not can_save And err_label <> "" Then
                MessageBox.Show(err_label, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                System.Windows.Forms.SendKeys.Send("{ENTER}")
                Exit Sub
            End If

            Dim FRM_OPTION As New DRATATO.frm_BASE_ChoseFORM(True)
            FRM_OPTION.ADD_OPTION(2, "Uvoz artikala iz telravo datoteke (externa primka ili izdatnica)", 0)
            FRM_OPTION.ADD_OPTION(3, "Odustani", 0)

            If FRM_OPTION.ShowDialog = Windows.Forms.DialogResult.OK Then
                If FRM_OPTION.OptionChosed = 2 Then 'EXTERNA IZDAVANJA

                    Dim sFilePath As String
                    Dim ofd As New OpenFileDialog
                    Dim fs As System.IO.Stream

                    ofd.Filter = "px File(*.px)|*.px"
                    ofd.FilterIndex = 1
                    ofd.RestoreDirectory = True
                    If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        sFilePath = ""
                        sFilePath = ofd.FileName
                    Else
                        Exit Sub
                    End If

                    ' The chosen file is read into the form field _dt, passing ';' as the
                    ' delimiter.
                    _dt = DRATATO.mod_IO_Files.OpenDelimitedFile(sFilePath, True, ";", 1250)

                    ' When the file has no rows, nothing else happens and the grid keeps its data
                    ' source.
                    If _dt.Rows.Count > 0 Then
                        Me.grdStavke.DataSource = Nothing

                        bwWORK = New BackgroundWorker
                        bwWORK.WorkerSupportsCancellation = True
                        bwWORK.WorkerReportsProgress = True
                        ' The worker starts before the progress dialog opens, because ShowDialog
                        ' blocks this handler until the dialog closes.
                        bwWORK.RunWorkerAsync()

                        ' The title reads DOC_LABEL from the first row. The row count check above
                        ' guarantees that row exists.
                        _FRM_PROGRESS = New DRATATO.frm_HELP_PROGRES("", "Uvoz datoteke: " & DRATATO.mod_Global.GetStringValue(_dt.Rows(0), "DOC_LABEL") & "!", 0, _dt.Rows.Count, True)

                        If _FRM_PROGRESS.ShowDialog() = DialogResult.Cancel Then
                            ' CancelAsync only requests cancellation by setting
                            ' CancellationPending on the worker; it does not stop the worker by
                            ' itself.
                            bwWORK.CancelAsync()
                        End If
                    End If
                End If
            ElseIf FRM_OPTION.OptionChosed = 3 Then
                Exit Sub
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
