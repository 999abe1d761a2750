' Sets up the bill form's edit state, fills grid item rows and recalculates the bill totals. When
' the user picks an article or tax from a grid dropdown, grdStavke_AfterCellListCloseUp loads the
' article or tax object. SetRow writes its price, quantity, discount and tax into the row and
' derives PRICE_RABAT and TOTAL. Recalculate_Bill then sums the bound table into the form's total
' labels. The shared IsBussy flag is set while SetRow writes cells, and the close-up handler
' returns at once while it is set.
Imports DRATATO
Imports Infragistics
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Partial Public Class frm_FIN_Bill_VP_Otpremnica_BS
    Inherits System.Windows.Forms.Form
#Region "Functions::"
    ''' <summary>
    ''' Switches the form's controls into editing state. List buttons appear and their labels shrink
    ''' to make room, and save/cancel replace edit/close.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        ' Leaving grid edit mode first commits any cell still being typed before the controls
        ' change.
        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
        CancelToolStripMenuItem.Enabled = True
        SplitContainer1.Size = panMain.Size
        pan4.Visible = False
        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False
        mod_GUI.SET_GUI_TEXTBOX(txtDescription, True, False, False)
        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDateDelivered, True)
        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDateValuta, True)
        ' Mode 3 shows the payment-type and advance list buttons. There, the document date is
        ' editable only when fiscalisation is off in the DB settings and the local setting allows
        ' date edits. Other modes keep the date editable and hide both buttons, so the payment
        ' label takes the full width.
        If m_mode = 3 Then
            If Not mod_Global.G_Postavke_DB.FIN_FISKAL_ACTIVE And mod_Global.G_Postavke_LOCAL.FIN_ALLOW_DATE_DOCUMENT_EDIT Then
                mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, True)
            Else
                mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
            End If
            btnListPaymentType.Visible = True
            ' Labels beside a list button are narrowed by the button's width plus a 5-pixel gap;
            ' without a button they take lblBROJ_RACUNA's full width.
            lblPaymentType.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5
            btnAvansList.Visible = True 'ako je novi dokument onda treba biti vidljiv
        Else
            mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, True)
            btnListPaymentType.Visible = False
            lblPaymentType.Width = lblBROJ_RACUNA.Width
            btnAvansList.Visible = False
        End If
        btnListContacts.Visible = True
        btnBilSpec.Visible = True
        btnListSO.Visible = True
        btnSNList.Visible = True
        btnListaSkladista.Visible = True
        btnListProfitniCentri.Visible = True
        btnListComp.Visible = True
        lblBilSpec.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5
        lblCompany.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5
        lblContact.Width = lblBROJ_RACUNA.Width - btnListComp.Width - 5
        lblSkladiste.Width = lblBROJ_RACUNA.Width - btnListaSkladista.Width - 5
        mod_GUI.SET_GUI_TEXTBOX(txtPartnerNarudzbaBroj, True, False, False)
        btnListPoslovnice.Visible = True
        mod_GUI.SET_GUI_TEXTBOX(txtGLN, True, False, False)
        mod_GUI.SET_GUI_TEXTBOX(txtUGOVOR, True, False, False)
        mod_GUI.SET_GUI_TEXTBOX(txtPROJEKT, True, False, False)

        mod_GUI.SET_GUI_TEXTBOX(txtOtpremnica, True, False, False)

        ' This runs after btnListComp was made visible above, so it decides that button's final
        ' state. For fiscal bills of either kind the user and company pickers are hidden and
        ' txtParagon is read-only; other bills get them back.
        If m_Bill.IS_FISKAL1() Or m_Bill.IS_FISKAL2_ERN Then
            btnListUsers.Visible = False
            lblUserFactured.Width = lblBROJ_RACUNA.Width

            btnListComp.Visible = False
            lblCompany.Width = lblBROJ_RACUNA.Width

            mod_GUI.SET_GUI_TEXTBOX(txtParagon, False, False, False)

        Else
            btnListUsers.Visible = True
            lblUserFactured.Width = lblBROJ_RACUNA.Width - btnListaSkladista.Width - 5

            btnListComp.Visible = True
            lblCompany.Width = lblBROJ_RACUNA.Width - btnListaSkladista.Width - 5

            mod_GUI.SET_GUI_TEXTBOX(txtParagon, True, False, False)

        End If

        'ukoliko se radi o fiskalizaciji prva opcija onda datum dokumenta ne smije bil promjenljiv
        If m_Bill.IS_FISKAL1() Then
            ' This is the last setting of dtDateDocument in the method; for fiscal1 bills it
            ' decides the final state over the mode branch above.
            mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
        ElseIf m_mode <> 3 Then
            mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, True)
        End If
        mod_GUI.SET_GUI_COMBO(cmbPoslProc, True, False)
    End Sub
    ''' <summary>
    ''' Recomputes netto, PDV, return-fee and advance totals and writes them to the summary labels,
    ''' then refreshes payment methods via SetNacinePlacanja. The sums stay in the form fields
    ''' dTotal, dPDV, dPN, dAvans and dAvans_PDV for other code to read. Exceptions are shown as a
    ''' message, not rethrown.
    ''' </summary>
    Public Sub Recalculate_Bill()
        Try
            ' UpdateData pushes pending grid edits into the bound table before it is summed;
            ' focusing lblTotal takes focus off the grid.
            grdStavke.UpdateData()
            lblTotal.Focus()
            dTotal = 0
            dPDV = 0
            dPN = 0

            ' The totals are zeroed before this check, so with no bill the fields read 0 but the
            ' labels keep their old text.
            If m_Bill Is Nothing Then Exit Sub
            ' Version 0 bills are summed here row by row, skipping rows flagged DELETED. For
            ' example, TOTAL 100 with PDV 25 adds 100 to netto and 25 to PDV, and ART_PN 0.5 times
            ' QUANTITY 4 adds 2 to the return fee. Other versions hand the table to the bill's tax
            ' recapitulation and sum its PDV table instead.
            If m_Bill.BL_VERSION = 0 Then
                For I = 0 To m_dtDataSource.Rows.Count - 1
                    If Not (mod_Global.GetValue(m_dtDataSource.Rows(I), "DELETED")) Then
                        dTotal += mod_Global.GetValue(m_dtDataSource.Rows(I), "TOTAL") 'AZURIRANA CIJENA MODULA FIN
                        dPDV = dPDV + ((mod_Global.GetValue(m_dtDataSource.Rows(I), "TOTAL") * mod_Global.GetValue(m_dtDataSource.Rows(I), "PDV")) / 100)
                        dPN = dPN + (mod_Global.GetValue(m_dtDataSource.Rows(I), "ART_PN") * mod_Global.GetValue(m_dtDataSource.Rows(I), "QUANTITY"))
                    End If
                Next
            Else
                m_Bill.dtImput = m_dtDataSource
                m_Bill.RekapitulacijaPoreza_EDIT_MODE(False)
                dPN = m_Bill.PN_IZNOS

                For I = 0 To m_Bill.PDV_DTable.Rows.Count - 1
                    ' Each PDV amount is rounded to 2 places before adding, while each base is
                    ' added unrounded and only the sum is rounded below.
                    dPDV = dPDV + RoundDecimal(CDbl(mod_Global.GetValue(m_Bill.PDV_DTable.Rows(I), "PDV_iznos")), 2)
                    dTotal += mod_Global.GetValue(m_Bill.PDV_DTable.Rows(I), "PDV_osnovica")
                Next
            End If
            '*****AVANSI
            dAvans = 0
            dAvans_PDV = 0
            ' BAV_PDV is summed into dAvans_PDV but is not used by the labels set here.
            If m_Bill.dtAVANSI IsNot Nothing Then
                For I = 0 To m_Bill.dtAVANSI.Rows.Count - 1
                    dAvans += mod_Global.GetValue(m_Bill.dtAVANSI.Rows(I), "BAV_PRICE")
                    dAvans_PDV += mod_Global.GetValue(m_Bill.dtAVANSI.Rows(I), "BAV_PDV")
                Next
            End If
            '*******************
            dPDV = RoundDecimal(dPDV, 2)
            dTotal = RoundDecimal(dTotal, 2)
            ' Grand total = netto − advances + PDV + PP amount + return fee. For example, netto
            ' 100, advance 20, PDV 25, PP 0 and fee 2 give 107.
            lblTotal.Text = DoubleToString(dTotal - dAvans + dPDV + m_Bill.PP_IZNOS + dPN)
            lblPDV.Text = DoubleToString(dPDV)
            lblNetto.Text = DoubleToString(dTotal)
            ' Each optional panel is shown only when its amount is non-zero.
            If Not m_Bill.PP_IZNOS = 0 Then
                lblPP.Text = DoubleToString(m_Bill.PP_IZNOS)
                panPP.Visible = True
            Else
                panPP.Visible = False
            End If
            If Not dAvans = 0 Then
                lblAvans.Text = DoubleToString(dAvans)
                panAvans.Visible = True
            Else
                panAvans.Visible = False
                ' With no advance amount, the bill's advance table is replaced by an empty one.
                m_Bill.dtAVANSI = New DataTable
            End If
            If Not dPN = 0 Then
                lblPovratnaNaknada.Text = DoubleToString(dPN)
                panPN.Visible = True
            Else
                panPN.Visible = False
            End If

            SetNacinePlacanja()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills one grid row from an article and/or a tax and derives its discounted price and total.
    ''' Either argument may be Nothing. With only oTax, just the PDV columns change and the rest of
    ''' the row is recomputed from its current values. dCount goes into both QUANTITY and PAK_NUM.
    ''' </summary>
    Public Sub SetRow(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow, oArticle As FIN_Artical, oTax As BASE_TAX, Optional dCount As Double = 1, Optional bPakiranje As Boolean = False)
        Try
            ' IsBussy is cleared at the end, and also on the early return for margin-tax articles.
            IsBussy = True
            If Not oArticle Is Nothing Then
                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("ART_BAR_KOD").Value = oArticle.BAR_KOD
                oRow.Cells("PRICE").Value = oArticle.PRICE
                oRow.Cells("QUANTITY").Value = dCount
                oRow.Cells("QUANTITY_SKL").Value = oArticle.ART_COUNT_ON_SKLADISTE
                oRow.Cells("PAKIRANJE").Value = oArticle.ART_PAKIRANJE
                oRow.Cells("PAK_NUM").Value = dCount

                ' With a company price list loaded, the article's entry decides the price or
                ' discount. Types 1 and 3 set RABAT to its discount, and type 2 with a positive
                ' price replaces PRICE. Type 0 uses the company discount only when auto-discount
                ' is on, otherwise RABAT keeps its previous value. Without a price list, RABAT
                ' becomes the company discount or 0.
                If Not m_dt_CompanyCjenik Is Nothing AndAlso m_dt_CompanyCjenik.Rows.Count > 0 Then
                    Dim oCItem = mod_Functions.GetCompanyArticalData(oArticle.ArticleID, m_dt_CompanyCjenik, oArticle.GROUP_ID)
                    If oCItem.TYPE_ID = 1 Or oCItem.TYPE_ID = 3 Then
                        'rabat
                        oRow.Cells("RABAT").Value = oCItem.DISCOUNT
                    ElseIf oCItem.TYPE_ID = 2 And oCItem.PRICE > 0 Then
                        'novu cijenu
                        oRow.Cells("PRICE").Value = oCItem.PRICE
                    ElseIf oCItem.TYPE_ID = 0 Then
                        'company rabat
                        If mod_Global.G_Postavke_DB.FIN_AUTO_RABAT Then
                            oRow.Cells("RABAT").Value = m_COMPANY_RABAT
                        End If
                    End If
                Else
                    If mod_Global.G_Postavke_DB.FIN_AUTO_RABAT Then
                        oRow.Cells("RABAT").Value = m_COMPANY_RABAT
                    Else
                        oRow.Cells("RABAT").Value = 0
                    End If

                End If

                oRow.Cells("PDV").Value = oArticle.TAX_value


                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID

                oRow.Cells("ART_PN").Value = oArticle.POVRATNA_NAKNADA

                If oArticle.TAX_IS_PP_MARZA Then
                    oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value = oArticle.PRICE_NABAVA
                    oRow.Cells("HAVE_PP_MARZA").Value = True
                Else
                    oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value = 0
                    oRow.Cells("HAVE_PP_MARZA").Value = False
                End If

                ' A blank article description falls back to the name. The optional dialog then
                ' lets the user replace it, and warranty months are appended after that.
                If oArticle.OPIS.Trim = "" Then oRow.Cells("OPIS").Value = oArticle.NAZIV Else oRow.Cells("OPIS").Value = oArticle.OPIS

                If oArticle.ART_ASK_ADDITIONAL_DATA Then
                    Using help As New frm_HELP_EditTxt_ORIG(oRow.Cells("OPIS").Value, True, "Unesite dodatni opis za artikal!", 500, False, True, True)
                        If help.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            oRow.Cells("OPIS").Value = help.CHOSED_VALUE.Trim
                        End If
                    End Using
                End If

                If oArticle.JAMSTVO > 0 Then oRow.Cells("OPIS").Value = oRow.Cells("OPIS").Value + "  (jamstvo " + DoubleToString(oArticle.JAMSTVO) + " mj.)"
                oRow.Cells("HAVE_PP").Value = (oArticle.PP_IZNOS > 0)

                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"

                ' Price level 1, 2 or 3 overrides any discount set above with the percentage that
                ' turns MPC into MPC2, MPC3 or MPC4. For example, MPC 100 and MPC2 90 give RABAT
                ' 100 − 90 = 10. A level price of 0 falls back to the company discount or 0.
                If mod_Global.G_Postavke_DB.FIN_CIJENE_NIVO_INDEX > 0 Then
                    If mod_Global.G_Postavke_DB.FIN_CIJENE_NIVO_INDEX = 1 Then 'mpc2
                        If oArticle.MPC2 > 0 Then
                            oRow.Cells("RABAT").Value = Math.Round(100 - ((oArticle.MPC2 / oArticle.MPC) * 100), 2)
                        Else
                            If mod_Global.G_Postavke_DB.FIN_AUTO_RABAT Then
                                oRow.Cells("RABAT").Value = m_COMPANY_RABAT
                            Else
                                oRow.Cells("RABAT").Value = 0
                            End If

                        End If

                    ElseIf mod_Global.G_Postavke_DB.FIN_CIJENE_NIVO_INDEX = 2 Then 'mpc3
                        If oArticle.MPC3 > 0 Then
                            oRow.Cells("RABAT").Value = Math.Round(100 - ((oArticle.MPC3 / oArticle.MPC) * 100), 2)
                        Else
                            If mod_Global.G_Postavke_DB.FIN_AUTO_RABAT Then
                                oRow.Cells("RABAT").Value = m_COMPANY_RABAT
                            Else
                                oRow.Cells("RABAT").Value = 0
                            End If

                        End If

                    ElseIf mod_Global.G_Postavke_DB.FIN_CIJENE_NIVO_INDEX = 3 Then 'mpc4
                        If oArticle.MPC4 > 0 Then
                            oRow.Cells("RABAT").Value = Math.Round(100 - ((oArticle.MPC4 / oArticle.MPC) * 100), 2)
                        Else
                            If mod_Global.G_Postavke_DB.FIN_AUTO_RABAT Then
                                oRow.Cells("RABAT").Value = m_COMPANY_RABAT
                            Else
                                oRow.Cells("RABAT").Value = 0
                            End If

                        End If

                    End If
                End If

                'MPC RABAT CIJENA U OVISNOSTI O PARTNERU
                If m_Bill.MEM_ID > 0 Then
                    If oArticle.MPC4 > 0 Then
                        oRow.Cells("MPC_RABAT").Value = oArticle.MPC4
                    End If
                End If

                ' Margin-tax articles are rejected after the row is filled. The row is flagged
                ' DELETED, so version 0 totals skip it, and the method returns before the tax,
                ' rounding and total steps.
                If oArticle.TAX_IS_PP_MARZA Then
                    MessageBox.Show("Posebni porez na maržu nije podržan u modulu 'Prodaja'!", "Info")
                    oRow.Cells("DELETED").Value = True
                    IsBussy = False
                    grdStavke.Focus()
                    Exit Sub
                End If
                'play sound
                If varConfig_FISKALIZACIJA.ARTIKAL_ADDED_SOUND Then
                    PlayArticalAddedAlarm()
                End If
            End If
            'PDV
            'postavlja se pdv iznos i stopa za oTax
            If Not oTax Is Nothing Then
                oRow.Cells("PDV").Value = oTax.IZNOS_PDV
                oRow.Cells("PDV_ID").Value = oTax.ID
            End If

            '***********************

            If oRow.Cells("PRICE").Text = "" Then oRow.Cells("PRICE").Value = 0
            If oRow.Cells("QUANTITY").Text = "" Then oRow.Cells("QUANTITY").Value = 1
            If oRow.Cells("RABAT").Text = "" Then oRow.Cells("RABAT").Value = 0
            If oRow.Cells("PAK_NUM").Text = "" Then oRow.Cells("PAK_NUM").Value = 1

            ' If a conversion here fails, the remaining rounding is skipped silently and the row
            ' total below is still computed from the current values.
            Try
                ' With bPakiranje, quantity follows the package count: PAK_NUM 3 and PAKIRANJE 4
                ' give QUANTITY 12.
                If bPakiranje Then
                    oRow.Cells("QUANTITY").Value = oRow.Cells("PAK_NUM").Value * oRow.Cells("PAKIRANJE").Value
                End If
                ' The package count is then derived back from quantity; QUANTITY 12 and PAKIRANJE
                ' 5 give 2.4.
                oRow.Cells("PAK_NUM").Value = System.Math.Round(oRow.Cells("QUANTITY").Value / oRow.Cells("PAKIRANJE").Value, 2)
                ' Quantity keeps 3 or 2 decimals depending on the DB setting; price and discount
                ' always keep 2.
                If mod_Global.G_Postavke_DB.FIN_COUNT_THREE_DEC_PLACES Then
                    oRow.Cells("QUANTITY").Value = RoundDecimal(oRow.Cells("QUANTITY").Value, 3)
                Else
                    oRow.Cells("QUANTITY").Value = RoundDecimal(oRow.Cells("QUANTITY").Value, 2)
                End If
                oRow.Cells("RABAT").Value = System.Math.Round(oRow.Cells("RABAT").Value, 2)
                oRow.Cells("PRICE").Value = System.Math.Round(oRow.Cells("PRICE").Value, 2)
            Catch ex As Exception

            End Try

            ' A row with no RED takes the grid's current row count as its number.
            If oRow.Cells("RED").Text = "" Then oRow.Cells("RED").Value = grdStavke.Rows.Count

            ' PRICE_RABAT = PRICE × (1 − RABAT/100), and TOTAL is that times QUANTITY, rounded to
            ' 2 places. For example, price 10, discount 15 and quantity 3 give 8.5 and 25.5.
            oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE").Value * (1 - (oRow.Cells("RABAT").Value / 100))
            oRow.Cells("TOTAL").Value = RoundDecimal((oRow.Cells("PRICE_RABAT").Value * oRow.Cells("QUANTITY").Value), 2)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        IsBussy = False
    End Sub
#End Region

#Region "Events::"

    ''' <summary>
    ''' Checks the bill's storno links before acting. A bill already storned by another offers to
    ''' open that bill. A bill that is itself a storno offers to open the bill it storned. Only a
    ''' bill with neither link is storned, after confirmation.
    ''' </summary>
    Private Sub btnStorn_Click(sender As System.Object, e As System.EventArgs) Handles btnStorn.Click
        Try
            ' Returns without any message here when CanEdit_BILLS refuses the operation.
            If Not CanEdit_BILLS(m_Bill, False, False) Then Exit Sub 'ukojiko nije zelentirano da se moze raditi operacija

            If Not m_Bill.BILLL_ID_STORNED_BY > 0 Then
                If Not m_Bill.BILLL_ID_STORNED > 0 Then
                    If MessageBox.Show("Storniranjem računa biti će poništena sva zatvaranja ukoliko ih je bilo. Želite li nastaviti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        StornBill(m_Bill)
                    End If
                Else
                    If MessageBox.Show("Račun je sam storno računa!" + vbNewLine + "Želite li otvoriti račun koji je storniran ovim računom?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ShowBillDetail(m_Bill.BILLL_ID_STORNED)
                    End If
                End If
            Else
                If MessageBox.Show("Račun je već storniran računom " + m_Bill.BILL_STORNED_BY_BROJ + "!" + vbNewLine + "Želite li otvoriti stornirani račun?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ShowBillDetail(m_Bill.BILLL_ID_STORNED_BY)
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Data errors are handled by blanking the offending cell and cancelling the grid's own error
    ''' handling. Any failure while doing so is ignored.
    ''' </summary>
    Private Sub grdStavke_Error(sender As Object, e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles grdStavke.Error
        Try
            e.DataErrorInfo.Cell.Value = ""
            e.Cancel = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs when a grid dropdown closes. A pick from NAZIV, CODE or ART_BAR_KOD loads the article,
    ''' and a pick from PDV loads the tax. SetRow then fills the row and Recalculate_Bill refreshes
    ''' the totals. For any other column both objects stay Nothing, so SetRow only recomputes the
    ''' row from its values.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        ' Ignores close-ups while SetRow is writing cells.
        If IsBussy Then Exit Sub
        Dim oRow = e.Cell.Row
        Dim E_Artikal As Int32
        Dim oArticle As FIN_Artical = Nothing
        Dim oTax As BASE_TAX = Nothing
        Dim iIndex As Integer
        If e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Or e.Cell.Column.Key = "ART_BAR_KOD" Then
            With e.Cell.Column.ValueList
                ' With no list item selected, the typed text becomes the row's OPIS and nothing is
                ' loaded.
                If .SelectedItemIndex > -1 Then
                    Dim Artikal As BASE_IMPUT = .GetValue(e.Cell.Text, iIndex)
                    If Artikal Is Nothing Then Exit Sub
                    E_Artikal = Artikal.ID
                    ' An ID of 0 leaves oArticle as Nothing. When the local setting asks for stock
                    ' on insert, the article is loaded with the bill's SKLADISTE_ID as well.
                    If Not E_Artikal = 0 Then
                        If mod_Global.G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then
                            oArticle = New FIN_Artical(E_Artikal, m_Bill.SKLADISTE_ID)
                        Else
                            oArticle = New FIN_Artical(E_Artikal)
                        End If

                    End If
                ElseIf .SelectedItemIndex = -1 Then
                    oRow.Cells("OPIS").Value = e.Cell.Text
                    Exit Sub
                End If
            End With

        ElseIf e.Cell.Column.Key = "PDV" Then
            With e.Cell.Column.ValueList
                If .SelectedItemIndex > -1 Then
                    Dim tax As BASE_IMPUT = .GetValue(e.Cell.Text, iIndex)
                    If tax Is Nothing Then Exit Sub
                    E_Artikal = tax.ID
                    ' A tax ID of 0 leaves oTax as Nothing, so SetRow keeps the row's existing
                    ' PDV.
                    If Not E_Artikal = 0 Then
                        oTax = New BASE_TAX(E_Artikal)
                    End If
                ElseIf .SelectedItemIndex = -1 Then
                    oRow.Cells("OPIS").Value = oRow.Cells("OPIS").Text
                    Exit Sub
                End If
            End With
        End If

        SetRow(oRow, oArticle, oTax)
        Recalculate_Bill()
        grdStavke.Focus()
    End Sub
#End Region

End Class
