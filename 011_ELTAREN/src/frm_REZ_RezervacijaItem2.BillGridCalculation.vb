' Keeps the reservation line-item grid and the bill totals in step as the user edits cells. The
' AfterCellUpdate handler picks a pricing direction from the edited column and calls SetRow to
' fill or recompute that row, then Recalculate_Bill to sum the rows not marked DELETED into the
' form's dTotal and dPDV fields. SetRow raises the shared IsBussy flag while it writes cells, and
' the handler returns at once while the flag is set, so SetRow's own writes are not handled as
' user edits. Deleting a line only flags it, and the totals then skip it.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.mod_GUI

Partial Public Class frm_REZ_RezervacijaItem2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Routes each edit by column key. A blank numeric cell is first reset to 0. QUANTITY and RABAT
    ''' recompute the discounted price from MPC and the percent. MPC_RABAT recomputes the percent
    ''' from the discounted price. MPC recomputes the discounted and net prices. NAZIV or CODE loads
    ''' the chosen article into the row.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(sender As Object, e As CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try
            If IsBussy Then Exit Sub

            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PAK_NUM" Or e.Cell.Column.Key = "MPC_RABAT" Or e.Cell.Column.Key = "MPC" Or e.Cell.Column.Key = "PRICE" Then
                If e.Cell.Text = "" Then
                    e.Cell.Value = 0
                End If
            End If

            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Then
                If IsNumeric(e.Cell.Text) Then
                    ' Only rows that already hold an article are recomputed, but the bill total is
                    ' refreshed either way.
                    If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing)
                    End If
                    Recalculate_Bill()
                ElseIf e.Cell.Text = "" Then
                    e.Cell.Value = 0
                    ' With no article passed, SetRow only recomputes from values already in the
                    ' row, so the count argument has no effect here.
                    SetRow(e.Cell.Row, Nothing, False, 1)
                    Recalculate_Bill()
                End If
            ElseIf e.Cell.Column.Key = "MPC_RABAT" Then
                If IsNumeric(e.Cell.Text) Then
                    If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        ' True selects SetRow's branch that derives RABAT from the entered
                        ' discounted price, e.g. MPC 50 and MPC_RABAT 40 give RABAT 20.
                        SetRow(e.Cell.Row, Nothing, True)
                    End If
                    Recalculate_Bill()
                End If

            ElseIf e.Cell.Column.Key = "MPC" Then
                If IsNumeric(e.Cell.Text) Then
                    If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        ' Selects SetRow's gross-price branch, which keeps RABAT and derives
                        ' MPC_RABAT and the net PRICE from MPC and the PDV rate.
                        SetRow(e.Cell.Row, Nothing, False, 1, True)
                    End If
                    Recalculate_Bill()
                End If

            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Then
                Dim oRow As UltraGridRow = e.Cell.Row
                Dim nID As Integer
                Dim oArticle As FIN_Artical = Nothing

                With e.Cell.Column.ValueList
                    If .SelectedItemIndex > -1 Then
                        ' The selected value-list entry carries the article ID. If that ID is 0,
                        ' oArticle stays Nothing and SetRow only recomputes the row.
                        Dim oReturn As BASE_IMPUT = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)
                        nID = oReturn.ID
                        If nID <> 0 Then
                            ' With this setting on, the article is loaded against the MP
                            ' warehouse, so QUANTITY_SKL shows stock held there.
                            If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then
                                oArticle = New FIN_Artical(nID, G_MP_SKLADISTE.ID)
                            Else
                                oArticle = New FIN_Artical(nID)
                            End If
                        End If
                    ' No selected entry means the text matched nothing in the list, so the row is
                    ' left as it is.
                    ElseIf .SelectedItemIndex = -1 Then
                        Exit Sub
                    End If
                End With

                SetRow(oRow, oArticle)
                Recalculate_Bill()
                ' Resizes the row so a long description, including any appended warranty text,
                ' fits.
                e.Cell.Row.PerformAutoSize()

            ElseIf e.Cell.Column.Key = "OPIS" Then
                e.Cell.Row.PerformAutoSize()

            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' A changed ORDER value moves the row to its new place in the sort.
                e.Cell.Row.RefreshSortPosition()

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Optionally fills a row from an article, then clears blanks, rounds to 2 decimals and derives
    ''' the dependent price fields before computing the row totals. IS_MPC_RABAT takes precedence
    ''' over IS_MPC. dCount is only used when an article is given.
    ''' </summary>
    Public Sub SetRow(ByVal oRow As UltraGridRow, ByVal oArticle As FIN_Artical, Optional ByVal IS_MPC_RABAT As Boolean = False, Optional ByVal dCount As Double = 1, Optional ByVal IS_MPC As Boolean = False)
        Try
            ' Blocks grdStavke_CellUpdate from reacting to the cell writes below.
            IsBussy = True

            If oArticle IsNot Nothing Then
                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("PRICE").Value = oArticle.PRICE
                oRow.Cells("MPC").Value = oArticle.MPC
                oRow.Cells("QUANTITY_SKL").Value = oArticle.ART_COUNT_ON_SKLADISTE
                oRow.Cells("QUANTITY").Value = dCount
                oRow.Cells("RABAT").Value = 0

                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID

                ' An empty article description falls back to the article name.
                If oArticle.OPIS.Trim = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If
                oRow.Cells("IS_USLUGA").Value = oArticle.IS_USLUGA

                ' MPC is editable only for service articles, and only when the local setting
                ' allows it. IgnoreRowColActivation lets this per-cell activation override the row
                ' and column settings.
                If oArticle.IS_USLUGA And G_Postavke_LOCAL.MP_MPC_CHANGE_FOR_USLUGA Then
                    oRow.Cells("MPC").Activation = Activation.AllowEdit
                    oRow.Cells("MPC").IgnoreRowColActivation = True
                Else
                    oRow.Cells("MPC").Activation = Activation.NoEdit
                    oRow.Cells("MPC").IgnoreRowColActivation = True
                End If
                oRow.Cells("HAVE_PP").Value = (oArticle.PP_IZNOS > 0)
                ' A positive warranty appends its month count to the description.
                If oArticle.JAMSTVO > 0 Then
                    oRow.Cells("OPIS").Value = oRow.Cells("OPIS").Value + "  (jamstvo " + DoubleToString(oArticle.JAMSTVO) + " mj.)"
                End If
                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"

                '>>> Provjeru u cjeniku       
                If G_Postavke_DB.FIN_CIJENE_NIVO_INDEX > 0 Then
                    '>>>>> Nivoi cijena iz cjenika
                    IS_MPC_RABAT = True
                    ' A price-level index of 1 to 3 takes MPC_RABAT from MPC2, MPC3 or MPC4,
                    ' falling back to MPC when that level is not positive. IS_MPC_RABAT is forced
                    ' so the percent is derived from it, e.g. MPC 100 and MPC3 85 at index 2 give
                    ' RABAT 15.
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
            End If

            If oRow.Cells("PRICE").Text = "" Then oRow.Cells("PRICE").Value = 0
            ' A blank quantity defaults to 1, while a blank price becomes 0.
            If oRow.Cells("QUANTITY").Text = "" Then oRow.Cells("QUANTITY").Value = 1

            ' Any failure in these roundings is ignored so the derivations below still run,
            ' although it skips the remaining roundings in this block.
            Try
                oRow.Cells("QUANTITY").Value = Math.Round(oRow.Cells("QUANTITY").Value, 2)
                oRow.Cells("RABAT").Value = Math.Round(oRow.Cells("RABAT").Value, 2)
                oRow.Cells("PRICE").Value = Math.Round(oRow.Cells("PRICE").Value, 2)
                oRow.Cells("MPC_RABAT").Value = Math.Round(oRow.Cells("MPC_RABAT").Value, 2)

            Catch ex As Exception
            End Try


            If IS_MPC_RABAT Then
                ' A zero MPC clears the discount fields instead of dividing by zero.
                If oRow.Cells("MPC").Value = 0 Then
                    oRow.Cells("RABAT").Value = 0
                    oRow.Cells("MPC_RABAT").Value = 0
                Else
                    ' E.g. MPC 80 and MPC_RABAT 60 give RABAT 25.
                    oRow.Cells("RABAT").Value = Math.Round(100 * (1 - (oRow.Cells("MPC_RABAT").Value / oRow.Cells("MPC").Value)), 2)
                End If
            ElseIf IS_MPC Then
                If oRow.Cells("MPC").Value = 0 Then
                    oRow.Cells("RABAT").Value = 0
                    oRow.Cells("MPC_RABAT").Value = 0
                    oRow.Cells("PRICE").Value = 0
                Else
                    oRow.Cells("MPC_RABAT").Value = Math.Round((1 - (oRow.Cells("RABAT").Value / 100)) * oRow.Cells("MPC").Value, 2)
                    ' Net price strips PDV from the gross price, e.g. MPC 122 with PDV 22 gives
                    ' PRICE 100, and RABAT 10 gives MPC_RABAT 109.8.
                    oRow.Cells("PRICE").Value = Math.Round(((oRow.Cells("MPC").Value * 100) / (oRow.Cells("PDV").Value + 100)), 2)
                End If

            Else
                ' A blank discount becomes 0 and anything above 100 is capped at 100. Negative
                ' values are not changed.
                If oRow.Cells("RABAT").Text = "" Then
                    oRow.Cells("RABAT").Value = 0
                ElseIf oRow.Cells("RABAT").Text > 100 Then
                    oRow.Cells("RABAT").Value = 100
                End If
                ' E.g. MPC 80 and RABAT 25 give MPC_RABAT 60.
                oRow.Cells("MPC_RABAT").Value = Math.Round(oRow.Cells("MPC").Value * (1 - (oRow.Cells("RABAT").Value / 100)), 2)
            End If

            ' A row without an ordinal gets the current row count.
            If oRow.Cells("RED").Text = "" Then oRow.Cells("RED").Value = grdStavke.Rows.Count

            ' PRICE_RABAT stays unrounded, and TOTAL is rounded. E.g. PRICE 100, RABAT 10 and
            ' QUANTITY 3 give PRICE_RABAT 90 and TOTAL 270.
            oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE").Value * (1 - (oRow.Cells("RABAT").Value / 100))
            oRow.Cells("TOTAL").Value = RoundDecimal(oRow.Cells("PRICE_RABAT").Value * oRow.Cells("QUANTITY").Value, 2)
            oRow.Cells("TOTAL_MPC").Value = (oRow.Cells("MPC_RABAT").Value * oRow.Cells("QUANTITY").Value)
            ' Nudging by 0.0001 away from zero makes halves round outward instead of to even under
            ' Math.Round's default, e.g. 2.345 becomes 2.35 rather than 2.34.
            If oRow.Cells("TOTAL_MPC").Value > 0 Then
                oRow.Cells("TOTAL_MPC").Value = Math.Round(oRow.Cells("TOTAL_MPC").Value + 0.0001, 2)
            Else
                oRow.Cells("TOTAL_MPC").Value = Math.Round(oRow.Cells("TOTAL_MPC").Value - 0.0001, 2)

            End If

            oRow.Cells("PRICE").Value = Math.Round(oRow.Cells("PRICE").Value, 2)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
        ' Cleared after the Try block so an error shown above does not leave the flag set.
        IsBussy = False
    End Sub


    Private Sub grdStavke_CellDataError(sender As Object, e As CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try
            ' Invalid input keeps the cell in edit mode rather than leaving it with a bad value.
            e.StayInEditMode = True

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_ClickCellButton(sender As Object, e As CellEventArgs) Handles grdStavke.ClickCellButton
        Try
            If e.Cell.Column.Key = "DELETE" Then
                ' A soft delete: the row stays in the grid with DELETED set, and Recalculate_Bill
                ' skips it. Errors here are swallowed without a message.
                e.Cell.Row.Cells("DELETED").Value = True
                Recalculate_Bill()
                grdStavke.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds dTotal and dPDV from scratch on every call by summing the rows not marked DELETED.
    ''' </summary>
    Public Sub Recalculate_Bill()
        Try
            dTotal = 0
            dPDV = 0
            Dim i As Integer
            Dim dQuantity As Double = 0

            ' Commits any pending cell edit so the values read below are current.
            grdStavke.UpdateData()

            For i = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then
                    dTotal += Math.Round(GetValue(grdStavke.Rows(i), "TOTAL_MPC"), 2)
                    ' PDV is taken from the net row total, e.g. TOTAL 270 at PDV 25 adds 67.5.
                    dPDV += GetValue(grdStavke.Rows(i), "TOTAL") * GetValue(grdStavke.Rows(i), "PDV") / 100

                    dQuantity = dQuantity + (GetValue(grdStavke.Rows(i), "QUANTITY") * (GetValue(grdStavke.Rows(i), "MPC") - GetValue(grdStavke.Rows(i), "MPC_RABAT")))
                End If
            Next

            ' Uses the same away-from-zero nudge as the row totals so halves round outward.
            If dPDV > 0 Then
                dPDV = Math.Round(dPDV + 0.0001, 2)
            Else
                dPDV = Math.Round(dPDV - 0.0001, 2)
            End If

            If dTotal > 0 Then
                dTotal = Math.Round(dTotal + 0.0001, 2)
            Else
                dTotal = Math.Round(dTotal - 0.0001, 2)
            End If

            dQuantity = Math.Round(dQuantity + 0.0001, 2)

            ' Reapplies the PRICE column's display settings, captioned VPC with a two-decimal
            ' thousands format, after each recalculation.
            GridSettingsColumns(grdStavke, "PRICE", "VPC", 50, 6, Infragistics.Win.HAlign.Left, "#,##0.00", False, False, 0, False, False, False, False)


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            ' Grid appearance is applied whenever the grid initialises its layout.
            SetDataGridAppearence()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
