' Fills and recalculates the item rows of a touch point-of-sale grid, resets the form for a new
' bill, and reacts when an article is chosen from a cell's drop-down list. When a list closes on a
' chosen item, the handler loads the article and passes it to SetRow. SetRow copies the article
' into the row, settles the discount and price cells, and computes the line totals.
' Recalculate_Bill then updates the bill. ClearData replaces m_Bill, empties the data table behind
' grdStavke and puts the cursor back into the grid's add row. The IsBussy flag is set while SetRow
' runs, and the list handler returns at once while it is set.
Imports DRATATO
Imports DRATATO.mod_Global

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_POS_TOUCH
    Inherits System.Windows.Forms.Form

#Region "FUNCTION ROW"

    ''' <summary>
    ''' Article data is copied only when oArticle is given, but the defaulting, discount and total
    ''' steps run on every call. dCount goes into both QUANTITY and PAK_NUM, and a dMPC of -1 means
    ''' the article's own MPC is used. IS_MPC_RABAT keeps MPC_RABAT fixed and derives RABAT from it.
    ''' IS_MPC derives MPC_RABAT and PRICE from MPC and RABAT. With neither flag, RABAT is clamped
    ''' and MPC_RABAT is derived from it.
    ''' </summary>
    Public Sub SetRow(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal oArticle As FIN_Artical, Optional ByVal IS_MPC_RABAT As Boolean = False, Optional ByVal dCount As Double = 1, Optional ByVal IS_MPC As Boolean = False, Optional ByVal bPakiranje As Boolean = False, Optional ByVal dMPC As Double = -1)
        Try

            ' Cleared after the outer Try, so the flag is reset even when an exception has been
            ' shown.
            IsBussy = True

            If oArticle IsNot Nothing Then

                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("ART_BAR_KOD").Value = oArticle.BAR_KOD
                oRow.Cells("PRICE").Value = oArticle.PRICE

                If dMPC = -1 Then
                    oRow.Cells("MPC").Value = oArticle.MPC
                Else
                    oRow.Cells("MPC").Value = dMPC
                End If

                oRow.Cells("QUANTITY").Value = dCount
                oRow.Cells("PAKIRANJE").Value = oArticle.ART_PAKIRANJE
                oRow.Cells("PAK_NUM").Value = dCount
                oRow.Cells("QUANTITY_SKL").Value = oArticle.ART_COUNT_ON_SKLADISTE

                ' The starting RABAT is the company discount when automatic discount is on,
                ' otherwise zero; the branches below may override it.
                If G_Postavke_DB.FIN_AUTO_RABAT Then
                    oRow.Cells("RABAT").Value = m_COMPANY_RABAT
                Else
                    oRow.Cells("RABAT").Value = 0
                End If

                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PNP").Value = oArticle.TAX_PNP_VALUE
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID
                oRow.Cells("ART_PN").Value = oArticle.POVRATNA_NAKNADA
                oRow.Cells("IS_USLUGA").Value = oArticle.IS_USLUGA
                ' A blank OPIS falls back to NAZIV, and the prompt below opens with that text. The
                ' trimmed entry replaces OPIS only when the dialog returns OK.
                If oArticle.OPIS.Trim = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If

                If oArticle.ART_ASK_ADDITIONAL_DATA Then
                    Dim frm_insert_desc As New frm_HELP_EditTxt_ORIG(CStr(oRow.Cells("OPIS").Value), True, "Unesite dodatni opis za artikal!", 500, False, True, True)
                    If frm_insert_desc.ShowDialog = Windows.Forms.DialogResult.OK Then
                        oRow.Cells("OPIS").Value = frm_insert_desc.CHOSED_VALUE.Trim
                    End If
                End If

                ' HAVE_PP is only ever set to True here; when PP_IZNOS is not positive the cell
                ' keeps its existing value.
                If oArticle.PP_IZNOS > 0 Then
                    oRow.Cells("HAVE_PP").Value = True
                End If

                ' The margin flag and purchase price stored here decide how PRICE_RABAT is
                ' computed further down.
                If oArticle.TAX_IS_PP_MARZA Then
                    oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value = oArticle.PRICE_NABAVA
                    oRow.Cells("HAVE_PP_MARZA").Value = True
                Else
                    oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value = 0
                    oRow.Cells("HAVE_PP_MARZA").Value = False
                End If

                ' MPC is editable only for service articles when the local setting allows it.
                ' IgnoreRowColActivation makes the cell's own activation override the row and
                ' column settings.
                If oArticle.IS_USLUGA And G_Postavke_LOCAL.MP_MPC_CHANGE_FOR_USLUGA Then
                    oRow.Cells("MPC").Activation = Activation.AllowEdit
                    oRow.Cells("MPC").IgnoreRowColActivation = True
                Else
                    oRow.Cells("MPC").Activation = Activation.NoEdit
                    oRow.Cells("MPC").IgnoreRowColActivation = True
                End If

                ' The warranty suffix is added after the description prompt, so a text the user
                ' typed also receives it.
                If oArticle.JAMSTVO > 0 Then
                    oRow.Cells("OPIS").Value = oRow.Cells("OPIS").Value + "  (jamstvo " + DoubleToString(oArticle.JAMSTVO) + " mj.)"
                End If

                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"

                ' Price level 1, 2 or 3 puts MPC2, MPC3 or MPC4 into MPC_RABAT, falling back to
                ' MPC when that level price is not positive. Any positive level forces
                ' IS_MPC_RABAT, so RABAT is then derived from the chosen price.
                If G_Postavke_DB.FIN_CIJENE_NIVO_INDEX > 0 Then
                    IS_MPC_RABAT = True
                    If G_Postavke_DB.FIN_CIJENE_NIVO_INDEX = 1 Then
                        If oArticle.MPC2 > 0 Then
                            oRow.Cells("MPC_RABAT").Value = oArticle.MPC2
                        Else
                            oRow.Cells("MPC_RABAT").Value = oArticle.MPC
                        End If
                    ElseIf G_Postavke_DB.FIN_CIJENE_NIVO_INDEX = 2 Then
                        If oArticle.MPC3 > 0 Then
                            oRow.Cells("MPC_RABAT").Value = oArticle.MPC3
                        Else
                            oRow.Cells("MPC_RABAT").Value = oArticle.MPC
                        End If
                    ElseIf G_Postavke_DB.FIN_CIJENE_NIVO_INDEX = 3 Then
                        If oArticle.MPC4 > 0 Then
                            oRow.Cells("MPC_RABAT").Value = oArticle.MPC4
                        Else
                            oRow.Cells("MPC_RABAT").Value = oArticle.MPC
                        End If
                    End If
                End If

                ' When the bill has a positive MEM_ID and MPC4 is positive, MPC4 replaces any
                ' level price chosen above.
                If Not m_Bill.MEM_ID <= 0 Then
                    If oArticle.MPC4 > 0 Then
                        IS_MPC_RABAT = True
                        oRow.Cells("MPC_RABAT").Value = oArticle.MPC4
                    End If
                End If

                If varConfig_FISKALIZACIJA.ARTIKAL_ADDED_SOUND Then
                    PlayArticalAddedAlarm()
                End If

            End If

            ' Blank cells get numeric defaults so that the rounding and arithmetic below operate
            ' on numbers.
            If oRow.Cells("PRICE").Text = "" Then
                oRow.Cells("PRICE").Value = 0
            End If

            If oRow.Cells("QUANTITY").Text = "" Then
                oRow.Cells("QUANTITY").Value = 1
            End If

            If oRow.Cells("RABAT").Text = "" Then
                oRow.Cells("RABAT").Value = 0
            End If
            If oRow.Cells("PAK_NUM").Text = "" Then
                oRow.Cells("PAK_NUM").Value = 1
            End If

            If oRow.Cells("MPC_RABAT").Text = "" Then
                oRow.Cells("MPC_RABAT").Value = 0
            End If

            ' Any failure inside this block is ignored, and the values are left unrounded.
            Try
                If G_Postavke_DB.FIN_COUNT_THREE_DEC_PLACES Then
                    oRow.Cells("QUANTITY").Value = RoundDecimal(CDbl(oRow.Cells("QUANTITY").Value), 3)
                Else
                    oRow.Cells("QUANTITY").Value = RoundDecimal(CDbl(oRow.Cells("QUANTITY").Value), 2)
                End If
                oRow.Cells("RABAT").Value = RoundDecimal(CDbl(oRow.Cells("RABAT").Value), 2)
                oRow.Cells("MPC_RABAT").Value = RoundDecimal(oRow.Cells("MPC_RABAT").Value, 2)
            Catch ex As Exception
            End Try

            Dim ONP As Double

            ' The ART_PN amount is excluded from discounting, so the discount applies only to the
            ' part of the price above it.
            ONP = GetValue(oRow, "ART_PN")

            If IS_MPC_RABAT Then
                If oRow.Cells("MPC").Value = 0 Then
                    oRow.Cells("RABAT").Value = 0
                    oRow.Cells("MPC_RABAT").Value = 0
                Else
                    ' An MPC_RABAT above MPC is capped to MPC with zero discount, so RABAT cannot
                    ' turn negative here.
                    If oRow.Cells("MPC").Value < oRow.Cells("MPC_RABAT").Value Then
                        oRow.Cells("RABAT").Value = 0
                        oRow.Cells("MPC_RABAT").Value = oRow.Cells("MPC").Value
                    Else
                        ' Example: MPC 110, MPC_RABAT 100, ART_PN 10 gives 100 * (1 - 90 / 100) =
                        ' 10.00.
                        oRow.Cells("RABAT").Value = RoundDecimal(100 * (1 - ((oRow.Cells("MPC_RABAT").Value - ONP) / (oRow.Cells("MPC").Value - ONP))), 2)
                    End If
                End If
            ElseIf IS_MPC Then
                '------------------------------------------ AKO JE CIJENA 0 NEKAD SE DOGI RACUN, AKO JE APP UZIMAJU AKCIJSKU KAO BAZU STAVE RABAT NA 0
                If oRow.Cells("MPC").Value = 0 Then
                    oRow.Cells("RABAT").Value = 0
                    oRow.Cells("MPC_RABAT").Value = 0
                    oRow.Cells("PRICE").Value = 0
                Else
                    ' Example: MPC 110, RABAT 10, ART_PN 10 gives 0.9 * 100 + 10 = 100.00.
                    oRow.Cells("MPC_RABAT").Value = RoundDecimal((1 - oRow.Cells("RABAT").Value / 100) * (oRow.Cells("MPC").Value - ONP) + ONP, 2)
                    ' PRICE is MPC without ART_PN and both tax rates. Example: MPC 135, ART_PN 10,
                    ' PDV 25, PNP 0 gives 125 * 100 / 125 = 100.
                    oRow.Cells("PRICE").Value = (oRow.Cells("MPC").Value - ONP) * 100 / (oRow.Cells("PDV").Value + oRow.Cells("PNP").Value + 100)
                End If
            Else

                ' RABAT is kept within 0 to 100 before it is applied.
                If oRow.Cells("RABAT").Text = "" Then
                    oRow.Cells("RABAT").Value = 0
                ElseIf CDbl(oRow.Cells("RABAT").Text) > 100 Then
                    oRow.Cells("RABAT").Value = 100
                ElseIf CDbl(oRow.Cells("RABAT").Text) < 0 Then
                    oRow.Cells("RABAT").Value = 0
                End If

                oRow.Cells("MPC_RABAT").Value = RoundDecimal(((1 - oRow.Cells("RABAT").Value / 100) * (oRow.Cells("MPC").Value - ONP) + ONP), 2)
            End If

            ' With bPakiranje, PAK_NUM counts packages and QUANTITY is derived from it. Example:
            ' PAK_NUM 2 and PAKIRANJE 6 give 12.
            If bPakiranje Then
                oRow.Cells("QUANTITY").Value = oRow.Cells("PAK_NUM").Value * oRow.Cells("PAKIRANJE").Value
            End If

            ' PAK_NUM is always recomputed from QUANTITY. Example: QUANTITY 12 and PAKIRANJE 6
            ' give 2.00.
            oRow.Cells("PAK_NUM").Value = RoundDecimal(CDbl(oRow.Cells("QUANTITY").Value / oRow.Cells("PAKIRANJE").Value), 2)

            ' A row without a RED number gets the current grid row count.
            If oRow.Cells("RED").Text = "" Then
                oRow.Cells("RED").Value = grdStavke.Rows.Count
            End If

            If CBool(oRow.Cells("HAVE_PP_MARZA").Value) Then
                If oRow.Cells("MPC_RABAT").Value > oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value + GetValue(oRow, "ART_PN") Then
                    ' Under the margin scheme the VAT depends only on the amount above the
                    ' purchase price. Example: MPC_RABAT 125, purchase 25, ART_PN 0, PDV 25 gives
                    ' a VAT of 100 * 25 / 125 = 20.00 and a net price of 105.00.
                    oRow.Cells("PRICE_RABAT").Value = oRow.Cells("MPC_RABAT").Value - ((oRow.Cells("MPC_RABAT").Value - oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value - GetValue(oRow, "ART_PN")) * oRow.Cells("PDV").Value) / (oRow.Cells("PDV").Value + 100)
                Else
                    ' When MPC_RABAT does not exceed the purchase price plus ART_PN, no tax is
                    ' taken out and the net equals MPC_RABAT.
                    oRow.Cells("PRICE_RABAT").Value = oRow.Cells("MPC_RABAT").Value
                End If
            Else
                ' Outside the margin scheme, the net price is PRICE reduced by RABAT. Example:
                ' PRICE 100 and RABAT 10 give 90.
                oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE").Value * (1 - (oRow.Cells("RABAT").Value / 100))
            End If

            ' TOTAL and TOTAL_MPC are each rounded from their own unrounded product, so they are
            ' not derived from each other.
            oRow.Cells("TOTAL").Value = RoundDecimal(oRow.Cells("PRICE_RABAT").Value * oRow.Cells("QUANTITY").Value, 2)
            oRow.Cells("TOTAL_MPC").Value = oRow.Cells("MPC_RABAT").Value * oRow.Cells("QUANTITY").Value

            oRow.Cells("TOTAL_MPC").Value = RoundDecimal(oRow.Cells("TOTAL_MPC").Value, 2)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        IsBussy = False
    End Sub

#End Region


    ''' <summary>
    ''' Starts a new bill: labels and the company discount are zeroed, and a fresh m_Bill takes its
    ''' payment settings from the fiscal configuration. Fisk_uuid receives a new GUID.
    ''' </summary>
    Public Sub ClearData()
        Try
            lblPDV.Text = "0,00"
            lblTotal.Text = "0,00"
            lbl_discount.Text = "0,00"
            lbl_Price_BezPopusta.Text = "0,00"
            m_COMPANY_RABAT = 0
            lblCompany.Text = ""
            lblContact.Text = ""
            m_Bill = New FIN_Bill
            m_Bill.BL_VERSION = 1
            m_Bill.BS_ID = G_Postavke_DB.BILL_VRSTA_ID

            ' The table and its filtered view are created on the first call only; later calls just
            ' clear the rows, so the grid binding stays in place. The filter hides rows whose
            ' DELETED is True.
            If m_dtDataSource Is Nothing Then
                m_dtDataSource = mod_Functions.CreateAccount_DataSource()
                Dim dv As DataView = New DataView(m_dtDataSource)
                dv.RowFilter = "DELETED=FALSE"
                grdStavke.DataSource = dv
            End If

            m_dtDataSource.Rows.Clear()

            lblPaymentType.Text = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA
            m_Bill.PAYMENT_TYPE = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA
            m_Bill.PAYMENT_TYPE_ID = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_ID
            m_Bill.Fisk_fis_np = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_PTF
            m_Bill.PAYMENT_TYPE_FISKAL_SIGN = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_PTF


            m_Bill.BILL_TYPE_ID = 7

            m_Bill.Fisk_uuid = System.Guid.NewGuid.ToString()

            lbl_napomena.Text = ""

            EnterEditModeOnAddRow()

            ' Commits any pending grid edit after the add row has been put into edit mode.
            grdStavke.UpdateData()

            ' These running totals are reset together with the grid rows so they start at zero for
            ' the new bill.
            dTotal = 0
            dPDV = 0
            dPN = 0

            Me.ActiveControl = txtSearch
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The add-row cell to start in depends on the search setting. Setting 1 with codes shown picks
    ''' CODE, and setting 2 with bar codes shown picks ART_BAR_KOD. Any other case picks NAZIV.
    ''' </summary>
    Private Sub EnterEditModeOnAddRow()
        Try
            grdStavke.Focus()

            If varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 1 And G_Postavke_LOCAL.Show_SIFRA Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("CODE")
            ElseIf varConfig_FISKALIZACIJA.MP_ARTIKAL_SEARCH_INDEX = 2 And G_Postavke_LOCAL.SHOW_BAR_KOD Then
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("ART_BAR_KOD")
            Else
                grdStavke.ActiveCell = grdStavke.Rows.TemplateAddRow.Cells("NAZIV")
            End If

            grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
            grdStavke.PerformAction(UltraGridAction.ActivateCell, False, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub grdStavke_AfterBandHiddenChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterBandHiddenChangedEventArgs) Handles grdStavke.AfterBandHiddenChanged

    End Sub

    ''' <summary>
    ''' On a grid data error, the offending cell is cleared, and cancelling stops the grid from
    ''' showing its own error message.
    ''' </summary>
    Private Sub grdStavke_Error(ByVal sender As Object, e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles grdStavke.Error
        Try
            e.DataErrorInfo.Cell.Value = ""
            e.Cancel = True
        Catch ex As Exception

        End Try
    End Sub


#Region "GRID EVENTS"

    ''' <summary>
    ''' Returns while SetRow is running, so cell writes made during a row fill do not start a second
    ''' fill.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        If IsBussy Then
            Exit Sub
        End If

        Dim Row As UltraGridRow
        Dim ArticleID As Integer
        Dim oArticle As FIN_Artical = Nothing

        Row = e.Cell.Row

        ' An index of -1 means no list item matched. The typed text then goes into OPIS, and no
        ' article is loaded.
        Dim INDEX As Integer = e.Cell.Column.ValueList.SelectedItemIndex
        With e.Cell.Column.ValueList
            If .SelectedItemIndex > -1 Then
                Dim oImput As BASE_IMPUT = .GetValue(e.Cell.Text, INDEX)

                If oImput Is Nothing Then
                    Exit Sub
                End If
                ArticleID = oImput.ID
                ' An ID of 0 leaves oArticle as Nothing, so SetRow only recalculates the existing
                ' row values.
                If ArticleID <> 0 Then
                    ' With this setting on, the article is loaded together with its stock for the
                    ' point-of-sale warehouse.
                    If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then
                        oArticle = New FIN_Artical(ArticleID, G_MP_SKLADISTE.ID)
                    Else
                        oArticle = New FIN_Artical(ArticleID)
                    End If
                End If
            ElseIf .SelectedItemIndex = -1 Then
                Row.Cells("OPIS").Value = e.Cell.Text
                Exit Sub
            End If
        End With


        ' The row is filled first so that Recalculate_Bill works with the new line totals.
        SetRow(Row, oArticle)

        Recalculate_Bill()


        grdStavke.Focus()
    End Sub

#End Region

End Class
