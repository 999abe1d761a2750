' Fills and prices the rows of the bill-item grid grdStavke. When the user picks an entry from a
' cell's drop-down list, the close-up handler loads the article by its ID and passes it to SetRow.
' SetRow copies the article into the row and works out the discount, the discounted retail price,
' the net price and the totals, after which the handler recalculates the bill. ClearData starts a
' new empty bill, binds the grid once to a view that hides rows flagged DELETED, and puts the
' grid's add row into edit mode. SetRow holds IsBussy at True while it runs, and the close-up
' handler returns at once when it finds that flag set.
Imports DRATATO
Partial Public Class frm_POS_TOUCH_VERTIKAL
    Inherits System.Windows.Forms.Form

#Region "GRID MANIPULACIJA ARTIKALA - SETROW"
    ''' <summary>
    ''' With an article, the row is filled from it; with Nothing, the values already in the row are
    ''' only normalized and repriced. The pricing mode decides which value is the input.
    ''' IS_MPC_RABAT derives RABAT from a target discounted retail price. IS_MPC derives the net
    ''' PRICE from MPC. Otherwise RABAT derives MPC_RABAT. The value -1 for dMPC means the article's
    ''' own MPC is kept.
    ''' </summary>
    Public Sub SetRow(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal oArticle As FIN_Artical, Optional IS_MPC_RABAT As Boolean = False,
                      Optional dCount As Double = 1, Optional IS_MPC As Boolean = False, Optional bPakiranje As Boolean = False, Optional dMPC As Double = -1)
        Try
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

                ' The company discount applies only when automatic discount is enabled in the
                ' database settings; otherwise each new row starts at zero discount.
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

                ' An empty description falls back to the article name, so OPIS always carries text
                ' for the row.
                If oArticle.OPIS.Trim() = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If

                ' For articles that ask for extra data, a modal editor opens on the current
                ' description; only an OK result replaces it, and the form is disposed either way.
                If oArticle.ART_ASK_ADDITIONAL_DATA Then
                    Dim oForm = New frm_HELP_EditTxt_ORIG(oRow.Cells("OPIS").Value, True, "Unesite dodatni opis za artikal!", 500, False, True, True)
                    If oForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        oRow.Cells("OPIS").Value = oForm.CHOSED_VALUE.Trim
                    End If
                    oForm.Dispose()
                End If

                If oArticle.PP_IZNOS > 0 Then
                    oRow.Cells("HAVE_PP").Value = True
                End If

                If oArticle.TAX_IS_PP_MARZA Then
                    oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value = oArticle.PRICE_NABAVA
                    oRow.Cells("HAVE_PP_MARZA").Value = True
                Else
                    oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value = 0
                    oRow.Cells("HAVE_PP_MARZA").Value = False
                End If

                ' MPC is editable only for services, and only when the local setting allows it;
                ' IgnoreRowColActivation makes this cell setting win over row and column
                ' activation.
                If oArticle.IS_USLUGA And G_Postavke_LOCAL.MP_MPC_CHANGE_FOR_USLUGA Then
                    oRow.Cells("MPC").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    oRow.Cells("MPC").IgnoreRowColActivation = True
                Else
                    oRow.Cells("MPC").Activation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                    oRow.Cells("MPC").IgnoreRowColActivation = True
                End If

                If oArticle.JAMSTVO > 0 Then
                    oRow.Cells("OPIS").Value = oRow.Cells("OPIS").Value + "  (jamstvo " + DoubleToString(oArticle.JAMSTVO) + " mj.)"
                End If

                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"

                ' Price levels 1 to 3 put MPC2, MPC3 or MPC4 into MPC_RABAT, falling back to MPC
                ' when that level's price is not positive. Any level above zero forces
                ' IS_MPC_RABAT, so the discount is derived from MPC_RABAT below.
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

                ' A bill with a member ID above zero uses MPC4 when it is positive; this runs
                ' after the price-level step, so it overrides it.
                If m_Bill.MEM_ID > 0 Then
                    If oArticle.MPC4 > 0 Then
                        IS_MPC_RABAT = True
                        oRow.Cells("MPC_RABAT").Value = oArticle.MPC4
                    End If
                End If

                If varConfig_FISKALIZACIJA.ARTIKAL_ADDED_SOUND Then PlayArticalAddedAlarm()
            End If

            ' Blank cells get defaults so the arithmetic below has numbers, including when no
            ' article was passed.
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

            ' If rounding fails, the error is swallowed and the values stay unrounded.
            Try


                If G_Postavke_DB.FIN_COUNT_THREE_DEC_PLACES Then
                    oRow.Cells("QUANTITY").Value = RoundDecimal(oRow.Cells("QUANTITY").Value, 3)
                Else
                    oRow.Cells("QUANTITY").Value = RoundDecimal(oRow.Cells("QUANTITY").Value, 2)
                End If

                oRow.Cells("RABAT").Value = RoundDecimal(oRow.Cells("RABAT").Value, 2)
                oRow.Cells("MPC_RABAT").Value = RoundDecimal(oRow.Cells("MPC_RABAT").Value, 2)

            Catch ex As Exception

            End Try

            ' The deposit (ART_PN) is left out of the discount: only the part of the price above
            ' the deposit is discounted.
            Dim dART_PO_NAKNADA As Double = GetValue(oRow, "ART_PN")
            If IS_MPC_RABAT Then 'ako je selektovana MPC-a
                ' A zero MPC zeroes the discount, and a target above MPC is capped at MPC with no
                ' discount. For example, MPC 12, MPC_RABAT 9.5 and deposit 0.5 give 100 * (1 - 9 /
                ' 11.5) = 21.74.
                If oRow.Cells("MPC").Value = 0 Then
                    oRow.Cells("RABAT").Value = 0
                    oRow.Cells("MPC_RABAT").Value = 0
                ElseIf oRow.Cells("MPC").Value < oRow.Cells("MPC_RABAT").Value Then
                    oRow.Cells("RABAT").Value = 0
                    oRow.Cells("MPC_RABAT").Value = oRow.Cells("MPC").Value
                Else
                    oRow.Cells("RABAT").Value = RoundDecimal(100 * (1 - (oRow.Cells("MPC_RABAT").Value - dART_PO_NAKNADA) / (oRow.Cells("MPC").Value - dART_PO_NAKNADA)), 2)
                End If
            ElseIf IS_MPC Then
                ' The net price is the retail price less the deposit, with PDV and PNP taken out.
                ' For example, MPC 12.5, deposit 0.5, PDV 25 and PNP 0 give 12 * 100 / 125 = 9.6.
                ' With RABAT 0, MPC_RABAT stays 12.5.
                If oRow.Cells("MPC").Value = 0 Then
                    oRow.Cells("RABAT").Value = 0
                    oRow.Cells("MPC_RABAT").Value = 0
                    oRow.Cells("PRICE").Value = 0
                Else
                    oRow.Cells("MPC_RABAT").Value = RoundDecimal((1 - (oRow.Cells("RABAT").Value / 100)) * (oRow.Cells("MPC").Value - dART_PO_NAKNADA) + dART_PO_NAKNADA, 2)
                    oRow.Cells("PRICE").Value = ((oRow.Cells("MPC").Value - dART_PO_NAKNADA) * 100) / (oRow.Cells("PDV").Value + oRow.Cells("PNP").Value + 100)
                End If
            Else
                ' The discount is clamped to 0..100. For example, RABAT 10, MPC 10.5 and deposit
                ' 0.5 give MPC_RABAT 0.9 * 10 + 0.5 = 9.5.
                If oRow.Cells("RABAT").Text = "" Then
                    oRow.Cells("RABAT").Value = 0
                ElseIf CDbl(oRow.Cells("RABAT").Text) > 100 Then
                    oRow.Cells("RABAT").Value = 100
                ElseIf CDbl(oRow.Cells("RABAT").Text) < 0 Then
                    oRow.Cells("RABAT").Value = 0
                End If
                oRow.Cells("MPC_RABAT").Value = RoundDecimal((1 - (oRow.Cells("RABAT").Value / 100)) * (oRow.Cells("MPC").Value - dART_PO_NAKNADA) + dART_PO_NAKNADA, 2)
            End If

            ' In package mode, quantity becomes packages times package size, for example 2 * 6 =
            ' 12. PAK_NUM is then always recomputed from the quantity, here 12 / 6 = 2.
            If bPakiranje Then
                oRow.Cells("QUANTITY").Value = oRow.Cells("PAK_NUM").Value * oRow.Cells("PAKIRANJE").Value
            End If
            oRow.Cells("PAK_NUM").Value = RoundDecimal(oRow.Cells("QUANTITY").Value / oRow.Cells("PAKIRANJE").Value, 2)

            ' An ordinal is assigned from the grid row count only when RED is empty, so existing
            ' rows keep their number.
            If oRow.Cells("RED").Text = "" Then
                oRow.Cells("RED").Value = grdStavke.Rows.Count
            End If

            If oRow.Cells("HAVE_PP_MARZA").Value Then
                If oRow.Cells("MPC_RABAT").Value > oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value + GetValue(oRow, "ART_PN") Then
                    ' Under the margin scheme, only the amount above the purchase price and
                    ' deposit is taxed. For example, MPC_RABAT 150, purchase price 100, deposit 0
                    ' and PDV 25 give a tax of 50 * 25 / 125 = 10 and a net price of 140.
                    oRow.Cells("PRICE_RABAT").Value = oRow.Cells("MPC_RABAT").Value - ((oRow.Cells("MPC_RABAT").Value - oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value - GetValue(oRow, "ART_PN")) * oRow.Cells("PDV").Value) / (oRow.Cells("PDV").Value + 100)
                Else
                    ' When there is no margin above the purchase price and deposit, the discounted
                    ' retail price is used as it is.
                    oRow.Cells("PRICE_RABAT").Value = oRow.Cells("MPC_RABAT").Value
                End If
            Else
                ' Outside the margin scheme, the net price is reduced by the discount percentage.
                oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE").Value * (1 - (oRow.Cells("RABAT").Value / 100))
            End If

            ' TOTAL is based on the net discounted price, and TOTAL_MPC on the discounted retail
            ' price, each rounded to two places. For example, PRICE_RABAT 7.6 and quantity 3 give
            ' TOTAL 22.8.
            oRow.Cells("TOTAL").Value = RoundDecimal(oRow.Cells("PRICE_RABAT").Value * oRow.Cells("QUANTITY").Value, 2)
            oRow.Cells("TOTAL_MPC").Value = oRow.Cells("MPC_RABAT").Value * oRow.Cells("QUANTITY").Value
            oRow.Cells("TOTAL_MPC").Value = RoundDecimal(oRow.Cells("TOTAL_MPC").Value, 2)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        ' Cleared after the Try, so the flag is reset even when an exception was shown.
        IsBussy = False
    End Sub
#End Region

#Region "CLEAR DATA"
    ''' <summary>
    ''' Resets the labels, the company discount and the running totals, and creates a fresh bill
    ''' with payment settings taken from the fiscal configuration.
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

            ' The grid is bound only once; later calls just clear the rows. The view's filter
            ' hides rows whose DELETED flag is set, and SetRow sets that flag to False.
            If m_dtDataSource Is Nothing Then
                m_dtDataSource = CreateAccount_DataSource()
                Dim Ds As New DataView(m_dtDataSource)
                Ds.RowFilter = "DELETED=FALSE"
                grdStavke.DataSource = Ds
            End If
            m_dtDataSource.Rows.Clear()

            lblPaymentType.Text = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA
            m_Bill.PAYMENT_TYPE = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA
            m_Bill.PAYMENT_TYPE_ID = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_ID
            m_Bill.Fisk_fis_np = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_PTF
            m_Bill.PAYMENT_TYPE_FISKAL_SIGN = varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_PTF

            m_Bill.BILL_TYPE_ID = 7
            ' Each new bill gets a fresh GUID as its fiscal identifier.
            m_Bill.Fisk_uuid = System.Guid.NewGuid().ToString()

            lbl_napomena.Text = ""

            ' The grid is prepared before UpdateData commits pending grid edits; focus then goes
            ' back to the search box.
            EnterEditModeOnAddRow()
            grdStavke.UpdateData()

            dTotal = 0
            dPDV = 0
            dPN = 0

            Me.ActiveControl = txtSearch

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Chooses the starting column of the add row: code for search index 1, barcode for index 2,
    ''' each only when that column is shown, and otherwise the name. Edit mode is entered and then
    ''' the cell is deactivated; any error is ignored.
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

            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.DeactivateCell, False, False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' On a grid data error, the offending cell is blanked and the grid's own error handling is
    ''' cancelled.
    ''' </summary>
    Private Sub grdStavke_Error(sender As Object, e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles grdStavke.Error
        Try
            e.DataErrorInfo.Cell.Value = ""
            e.Cancel = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub grdStavke_AfterCellListCloseUp(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        ' Ignored while SetRow is running, so changes made during row filling don't trigger
        ' another load.
        If IsBussy Then Exit Sub
        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row

        Dim ARTIKLE_ID As Integer
        Dim oArticle As FIN_Artical = Nothing
        Dim oBase As BASE_IMPUT
        Dim nIndex As Integer = e.Cell.Column.ValueList.SelectedItemIndex
        Dim vList As Infragistics.Win.IValueList = e.Cell.Column.ValueList
        ' With an item selected, the list entry is fetched as a BASE_IMPUT. An ID of 0 leaves
        ' oArticle at Nothing, so SetRow only normalizes and reprices the row.
        If vList.SelectedItemIndex > -1 Then 'kada je selectovan artikal
            oBase = DirectCast(vList.GetValue(e.Cell.Text, nIndex), BASE_IMPUT)
            If oBase Is Nothing Then Exit Sub

            ARTIKLE_ID = oBase.ID

            If ARTIKLE_ID <> 0 Then
                ' When stock is to be shown on insert, the article is loaded with the ID of
                ' G_MP_SKLADISTE.
                If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then
                    oArticle = New FIN_Artical(ARTIKLE_ID, G_MP_SKLADISTE.ID)
                Else
                    oArticle = New FIN_Artical(ARTIKLE_ID)
                End If
            End If

        ElseIf vList.SelectedItemIndex = -1 Then 'usluge
            oRow.Cells("OPIS").Value = e.Cell.Text
            Exit Sub
        End If

        vList = Nothing
        ' The row must be priced before the bill is recalculated, since the bill totals are built
        ' from the row values.
        SetRow(oRow, oArticle)
        Recalculate_Bill()
        Me.grdStavke.Focus()
    End Sub

End Class
