' Computes the monetary figures for a bill line and for the whole bill, and links a bill to the
' bill that reverses it or that it reverses. SetRow copies an article's values into a grid row and
' derives RABAT, MPC_RABAT, PRICE_RABAT, TOTAL and TOTAL_MPC from them. Recalculate_Bill_VP then
' adds up those row values from m_dtDataSource, or takes them from the recap tables on m_Bill,
' into the form fields dTotal, dPDV, dPNP, dPN and dAvans, and shows them in the labels. The
' remaining handlers decide what the reversal button opens and keep the row counter and cell
' errors of grdStavke in check.
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI
Imports DRATATO.Mod_Main
Imports DRATATO.mod_SQL_LOCAL
Imports DRATATO.modTemplatesBill
Imports DRATATO.mod_INKST
Imports DRATATO.mod_SQL_FIN
Imports System.Data.SqlClient
Imports DRATATO.mod_utils
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports DRATATO
Imports IzracunKamata


Partial Public Class frm_FIN_Bill_MP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the bill type to 11 and rebuilds the form-level sums from zero on every call, so it can
    ''' be called again after any row edit.
    ''' </summary>
    Public Sub Recalculate_Bill_VP()
        Try
            m_Bill.BILL_TYPE_ID = 11
            ' Commits pending edits in grdStavke to its data source before any rows are read, so a
            ' value still being typed is counted.
            grdStavke.UpdateData()
            lblTotal.Focus()
            dTotal = 0
            dPDV = 0
            dPN = 0
            dPNP = 0
            ' Starts as False and becomes True as soon as any non-deleted row has HAVE_PP_MARZA
            ' set.
            m_Bill.BL_IS_PP_MARZA = False

            ' Version 0 sums row by row. A margin row adds its TOTAL but nothing to dPDV or dPNP.
            ' A row with TOTAL 100, PDV 25 and PNP 3 adds 25 and 3. ART_PN times QUANTITY is added
            ' for every non-deleted row.
            If m_Bill.BL_VERSION = 0 Then
                For j As Integer = 0 To m_dtDataSource.Rows.Count - 1
                    If Not GetValue(m_dtDataSource.Rows(j), "DELETED") Then
                        dTotal += GetValue(m_dtDataSource.Rows(j), "TOTAL")
                        If CBool(GetValue(m_dtDataSource.Rows(j), "HAVE_PP_MARZA")) = True Then
                            m_Bill.BL_IS_PP_MARZA = True
                        Else
                            dPDV += GetValue(m_dtDataSource.Rows(j), "TOTAL") * GetValue(m_dtDataSource.Rows(j), "PDV") / 100
                            dPNP += GetValue(m_dtDataSource.Rows(j), "TOTAL") * GetValue(m_dtDataSource.Rows(j), "PNP") / 100
                        End If
                        dPN += GetValue(m_dtDataSource.Rows(j), "ART_PN") * GetValue(m_dtDataSource.Rows(j), "QUANTITY")
                    End If
                Next
            Else
                ' Other versions hand the rows to RekapitulacijaPoreza_EDIT_MODE and read its
                ' PDV_DTable, PNP_DTable and PN_IZNOS. Each tax amount is rounded to 2 places
                ' before it is added, while the bases are added unrounded and rounded together
                ' later.
                m_Bill.dtImput = m_dtDataSource
                m_Bill.RekapitulacijaPoreza_EDIT_MODE(False)
                dPN = m_Bill.PN_IZNOS
                For j As Integer = 0 To m_Bill.PDV_DTable.Rows.Count - 1
                    dPDV += RoundDecimal(CDbl(GetValue(m_Bill.PDV_DTable.Rows(j), "PDV_iznos")), 2)
                    dTotal += GetValue(m_Bill.PDV_DTable.Rows(j), "PDV_osnovica")
                Next
                For j As Integer = 0 To m_Bill.PNP_DTable.Rows.Count - 1
                    dPNP += RoundDecimal(CDbl(GetValue(m_Bill.PNP_DTable.Rows(j), "PNP_iznos")), 2)
                Next
            End If

            ' Advances are summed separately from the rows, and only when a dtAVANSI table exists.
            dAvans = 0
            dAvans_PDV = 0
            If Not m_Bill.dtAVANSI Is Nothing Then
                For j As Integer = 0 To m_Bill.dtAVANSI.Rows.Count - 1
                    dAvans += GetValue(m_Bill.dtAVANSI.Rows(j), "BAV_PRICE")
                    dAvans_PDV += GetValue(m_Bill.dtAVANSI.Rows(j), "BAV_PDV")
                Next
            End If

            ' Rounds each part before adding them. For example, a base of 100.004 becomes 100.00;
            ' adding PDV 25.00, PNP 0, PN 0.50 and PP_IZNOS 0 gives 125.50.
            dPDV = RoundDecimal(dPDV, 2)
            dPNP = RoundDecimal(dPNP, 2)
            dTotal = RoundDecimal(dTotal, 2)
            dTotal = dTotal + dPDV + dPNP + dPN + RoundDecimal(m_Bill.PP_IZNOS, 2)

            ' The label shows the total less the advances, while dTotal itself keeps the advances
            ' in.
            lblTotal.Text = DoubleToString(dTotal - dAvans)
            lblPDV.Text = DoubleToString(dPDV)

            If m_Bill.PP_IZNOS <> 0 Then
                lblPP.Text = DoubleToString(m_Bill.PP_IZNOS)
                panPP.Visible = True
            Else
                panPP.Visible = False
            End If

            ' With no advances, dtAVANSI is replaced by an empty table, so later calls find a
            ' table with zero rows rather than Nothing.
            If dAvans <> 0 Then
                lblAvans.Text = DoubleToString(dAvans)
                panAvans.Visible = True
            Else
                panAvans.Visible = False
                m_Bill.dtAVANSI = New DataTable
            End If

            If dPN <> 0 Then
                lblPovratnaNaknada.Text = DoubleToString(dPN)
                panPN.Visible = True
            Else
                panPN.Visible = False
            End If

            GridSettingsColumns(
                   grdStavke,
                   "PRICE", "VPC",
                   50, 6,
                   HAlign.Left,
                   "#,##0.00", False, True, 0, False, False, False, False)

            CheckBillType()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills oRow from oArticle when one is given and always recomputes the row's prices and
    ''' totals. IS_MPC_RABAT, IS_MPC or neither picks which price drives the rest. dCount sets both
    ''' QUANTITY and PAK_NUM, and bPakiranje derives QUANTITY from the number of packages.
    ''' </summary>
    Public Sub SetRow(
                     ByVal oRow As UltraGridRow,
                     ByVal oArticle As FIN_Artical,
                     Optional ByVal IS_MPC_RABAT As Boolean = False,
                     Optional ByVal dCount As Double = 1,
                     Optional ByVal IS_MPC As Boolean = False,
                     Optional ByVal bPakiranje As Boolean = False,
                     Optional ByVal dMPC As Double = -1)

        Try
            ' Raised for the whole call and lowered after the outer Try, so it is reset even when
            ' an exception is caught.
            IsBussy = True
            ' With Nothing, no article values are copied, and the pricing below recomputes the row
            ' from the values it already holds.
            If Not oArticle Is Nothing Then
                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("ART_BAR_KOD").Value = oArticle.BAR_KOD
                oRow.Cells("PRICE").Value = oArticle.PRICE
                ' -1 means no price was passed in, so the article's MPC is used.
                If dMPC = -1 Then
                    oRow.Cells("MPC").Value = oArticle.MPC
                Else
                    oRow.Cells("MPC").Value = dMPC
                End If
                oRow.Cells("QUANTITY_SKL").Value = oArticle.ART_COUNT_ON_SKLADISTE
                oRow.Cells("QUANTITY").Value = dCount
                oRow.Cells("PAKIRANJE").Value = oArticle.ART_PAKIRANJE
                oRow.Cells("PAK_NUM").Value = dCount
                ' The company discount is filled in only when automatic discount is switched on;
                ' otherwise the discount is 0.
                If G_Postavke_DB.FIN_AUTO_RABAT = True Then
                    oRow.Cells("RABAT").Value = m_COMPANY_RABAT
                Else
                    oRow.Cells("RABAT").Value = 0
                End If
                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PNP").Value = oArticle.TAX_PNP_VALUE
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID
                oRow.Cells("ART_PN").Value = oArticle.POVRATNA_NAKNADA

                ' A blank or whitespace-only article description falls back to NAZIV.
                If oArticle.OPIS.Trim = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If
                ' The dialog starts with the current description; cancelling it keeps that text.
                If oArticle.ART_ASK_ADDITIONAL_DATA = True Then
                    Using frm As New frm_HELP_EditTxt_ORIG(CStr(oRow.Cells("OPIS").Value), True, "Unesite dodatni opis za artikal!", 500, False, True, True)
                        If frm.ShowDialog = DialogResult.OK Then
                            oRow.Cells("OPIS").Value = frm.CHOSED_VALUE.Trim
                        End If
                    End Using
                End If

                oRow.Cells("IS_USLUGA").Value = oArticle.IS_USLUGA

                ' MPC is editable only for IS_USLUGA articles when the local setting allows it.
                ' IgnoreRowColActivation makes this cell setting win over the row and column
                ' settings.
                If oArticle.IS_USLUGA = True And G_Postavke_LOCAL.MP_MPC_CHANGE_FOR_USLUGA = True Then
                    oRow.Cells("MPC").Activation = Activation.AllowEdit
                    oRow.Cells("MPC").IgnoreRowColActivation = True
                Else
                    oRow.Cells("MPC").Activation = Activation.Disabled
                    oRow.Cells("MPC").IgnoreRowColActivation = True
                End If

                ' HAVE_PP is only ever set to True here, never cleared.
                If oArticle.PP_IZNOS > 0 Then
                    oRow.Cells("HAVE_PP").Value = True
                End If

                If oArticle.TAX_IS_PP_MARZA = True Then
                    oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value = oArticle.PRICE_NABAVA
                    oRow.Cells("HAVE_PP_MARZA").Value = True
                Else
                    oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value = 0
                    oRow.Cells("HAVE_PP_MARZA").Value = False
                End If

                ' The warranty note is appended after the dialog, so it is added even to text the
                ' user typed.
                If oArticle.JAMSTVO > 0 Then
                    oRow.Cells("OPIS").Value = oRow.Cells("OPIS").Value + "  (jamstvo " + DoubleToString(oArticle.JAMSTVO) + " mj.)"
                End If

                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"

                ' Price levels 1, 2 and 3 take MPC2, MPC3 and MPC4 as MPC_RABAT, falling back to
                ' MPC when that level price is not positive. Every level above 0 forces
                ' IS_MPC_RABAT, so the discount is worked back from that price.
                If G_Postavke_DB.FIN_CIJENE_NIVO_INDEX > 0 Then
                    Dim dPrice As Double

                    IS_MPC_RABAT = True
                    If G_Postavke_DB.FIN_CIJENE_NIVO_INDEX = 1 Then
                        If oArticle.MPC2 > 0 Then
                            dPrice = oArticle.MPC2
                        Else
                            dPrice = oArticle.MPC
                        End If
                        oRow.Cells("MPC_RABAT").Value = dPrice
                    ElseIf G_Postavke_DB.FIN_CIJENE_NIVO_INDEX = 2 Then
                        If oArticle.MPC3 > 0 Then
                            dPrice = oArticle.MPC3
                        Else
                            dPrice = oArticle.MPC
                        End If
                        oRow.Cells("MPC_RABAT").Value = dPrice
                    ElseIf G_Postavke_DB.FIN_CIJENE_NIVO_INDEX = 3 Then
                        If oArticle.MPC4 > 0 Then
                            dPrice = oArticle.MPC4
                        Else
                            dPrice = oArticle.MPC
                        End If
                        oRow.Cells("MPC_RABAT").Value = dPrice
                    End If
                End If

                ' For a bill with MEM_ID above 0, a positive MPC4 replaces any price-level value
                ' set above.
                If m_Bill.MEM_ID > 0 Then
                    If oArticle.MPC4 > 0 Then
                        IS_MPC_RABAT = True
                        Dim dPrice As Double
                        dPrice = oArticle.MPC4
                        oRow.Cells("MPC_RABAT").Value = dPrice
                    End If
                End If

                If varConfig_FISKALIZACIJA.ARTIKAL_ADDED_SOUND = True Then
                    PlayArticalAddedAlarm()
                End If
            End If
            ' Blank cells get defaults so the arithmetic below has numbers to work with.
            If oRow.Cells("PRICE").Text = "" Then oRow.Cells("PRICE").Value = 0
            If oRow.Cells("QUANTITY").Text = "" Then oRow.Cells("QUANTITY").Value = 1
            If oRow.Cells("PAK_NUM").Text = "" Then oRow.Cells("PAK_NUM").Value = 1
            ' A failure in any step of this block silently skips the rest of the block.
            Try
                ' With packages, QUANTITY is the package count times PAKIRANJE, for example 3 × 6
                ' = 18. Otherwise PAK_NUM is worked back from QUANTITY, for example 10 / 6 = 1.67.
                If bPakiranje = True Then
                    oRow.Cells("QUANTITY").Value = oRow.Cells("PAK_NUM").Value * oRow.Cells("PAKIRANJE").Value
                End If
                oRow.Cells("PAK_NUM").Value = Math.Round(oRow.Cells("QUANTITY").Value / oRow.Cells("PAKIRANJE").Value, 2)
                If G_Postavke_DB.FIN_COUNT_THREE_DEC_PLACES = True Then
                    oRow.Cells("QUANTITY").Value = RoundDecimal(oRow.Cells("QUANTITY").Value, 3)
                Else
                    oRow.Cells("QUANTITY").Value = RoundDecimal(oRow.Cells("QUANTITY").Value, 2)
                End If


                oRow.Cells("RABAT").Value = Math.Round(oRow.Cells("RABAT").Value, 2)
                oRow.Cells("PRICE").Value = Math.Round(oRow.Cells("PRICE").Value, 2)
                oRow.Cells("MPC_RABAT").Value = Math.Round(oRow.Cells("MPC_RABAT").Value, 2)

            Catch
            End Try
            Dim dART_PN As Double = GetValue(oRow, "ART_PN")
            ' The discount is derived from the target price with ART_PN excluded on both sides.
            ' MPC 125, MPC_RABAT 100 and ART_PN 0 give RABAT 20; with ART_PN 5 it becomes 100 × (1
            ' − 95/120) = 20.83.
            If IS_MPC_RABAT = True Then
                If oRow.Cells("MPC").Value = 0 Then
                    oRow.Cells("RABAT").Value = 0
                    oRow.Cells("MPC_RABAT").Value = 0
                Else
                    oRow.Cells("RABAT").Value = Math.Round(100 * (1 - ((oRow.Cells("MPC_RABAT").Value - dART_PN) / (oRow.Cells("MPC").Value - dART_PN))), 2)
                End If
            ElseIf IS_MPC = True Then
                If oRow.Cells("MPC").Value = 0 Then
                    oRow.Cells("RABAT").Value = 0
                    oRow.Cells("MPC_RABAT").Value = 0
                    oRow.Cells("PRICE").Value = 0
                Else
                    oRow.Cells("MPC_RABAT").Value = Math.Round((1 - (oRow.Cells("RABAT").Value / 100)) * (oRow.Cells("MPC").Value - dART_PN) + dART_PN, 2)
                    oRow.Cells("PRICE").Value = Math.Round((oRow.Cells("MPC").Value - dART_PN) * 100 / (oRow.Cells("PDV").Value + oRow.Cells("PNP").Value + 100), 2)
                End If
            Else
                ' By default the discount is kept to at most 100, and a blank discount counts as
                ' 0. MPC_RABAT then follows from MPC in the same way as in the branch above.
                If oRow.Cells("RABAT").Text = "" Then
                    oRow.Cells("RABAT").Value = 0
                ElseIf oRow.Cells("RABAT").Text > 100 Then
                    oRow.Cells("RABAT").Value = 100
                End If
                oRow.Cells("MPC_RABAT").Value = RoundDecimal((1 - (oRow.Cells("RABAT").Value / 100)) * (oRow.Cells("MPC").Value - dART_PN) + dART_PN, 2)
            End If

            ' A row with no RED gets the current number of grid rows.
            If oRow.Cells("RED").Text = "" Then
                oRow.Cells("RED").Value = grdStavke.Rows.Count
            End If

            ' Margin-taxed row: PRICE_RABAT is MPC_RABAT less (MPC_RABAT - purchase price - ART_PN) *
            ' PDV / (100 + PDV), e.g. 150, 100, 0 and 25 give 150 - 10.00 = 140.00. If the sale price does
            ' not exceed the purchase price plus ART_PN, the whole MPC_RABAT is used instead.
            If CBool(oRow.Cells("HAVE_PP_MARZA").Value) Then
                If oRow.Cells("MPC_RABAT").Value > oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value + GetValue(oRow, "ART_PN") Then
                    oRow.Cells("PRICE_RABAT").Value = oRow.Cells("MPC_RABAT").Value - (oRow.Cells("MPC_RABAT").Value - oRow.Cells("PP_MARZA_NABAVNA_CIJENA").Value - GetValue(oRow, "ART_PN")) * oRow.Cells("PDV").Value / (oRow.Cells("PDV").Value + 100)
                Else
                    oRow.Cells("PRICE_RABAT").Value = oRow.Cells("MPC_RABAT").Value
                End If
            Else
                ' Outside the margin case, the discount applies to PRICE, for example 100 at 20
                ' gives 80.
                oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE").Value * (1 - (oRow.Cells("RABAT").Value / 100))
            End If

            ' TOTAL, which Recalculate_Bill_VP sums in version 0, comes from PRICE_RABAT, for
            ' example 80 × 3 = 240.00. TOTAL_MPC comes from MPC_RABAT instead.
            oRow.Cells("TOTAL").Value = RoundDecimal(oRow.Cells("PRICE_RABAT").Value * oRow.Cells("QUANTITY").Value, 2)
            oRow.Cells("TOTAL_MPC").Value = oRow.Cells("MPC_RABAT").Value * oRow.Cells("QUANTITY").Value
            If oRow.Cells("TOTAL_MPC").Value > 0 Then
                oRow.Cells("TOTAL_MPC").Value = RoundDecimal(oRow.Cells("TOTAL_MPC").Value, 2)
            Else
                oRow.Cells("TOTAL_MPC").Value = RoundDecimal(oRow.Cells("TOTAL_MPC").Value, 2)
            End If

            oRow.Cells("PRICE").Value = RoundDecimal(oRow.Cells("PRICE").Value, 2)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        IsBussy = False
    End Sub


    ''' <summary>
    ''' Refuses when CanEdit_BILLS denies editing. A bill that has already been reversed offers to
    ''' open the bill that reversed it. A bill that is itself a reversal offers to open the bill it
    ''' reversed. Only a bill that is neither gets reversed by StornBill.
    ''' </summary>
    Private Sub btnStorn_Click(sender As Object, e As EventArgs) Handles btnStorn.Click
        Try

            If Not CanEdit_BILLS(m_Bill, False, False) Then Exit Sub
            If m_Bill.BILLL_ID_STORNED_BY > 0 Then
                If MessageBox.Show("Račun je već storniran računom " + m_Bill.BILL_STORNED_BY_BROJ + "!" + vbNewLine +
                   "Želite li otvoriti stornirani račun?", "Upit",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ShowBillDetail(m_Bill.BILLL_ID_STORNED_BY)
                End If
            ElseIf m_Bill.BILLL_ID_STORNED > 0 Then
                If MessageBox.Show("Račun je sam storno računa!" + vbNewLine +
                   "Želite li otvoriti račun koji je storniran ovim računom?", "Upit",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ShowBillDetail(m_Bill.BILLL_ID_STORNED)
                End If
            Else
                StornBill(m_Bill)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_AfterRowActivate(sender As Object, e As EventArgs) Handles grdStavke.AfterRowActivate
        Try
            ' Shows a 1-based position; the empty Catch covers the case where there is no active
            ' row.
            lblStavka.Text = "Stavka: " & (grdStavke.ActiveRow.Index + 1).ToString
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' On a data error the offending cell is emptied and Cancel is set, so the grid's own error
    ''' handling does not run. Any failure in doing this is ignored.
    ''' </summary>
    Private Sub grdStavke_Error(sender As Object, e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles grdStavke.Error
        Try
            e.DataErrorInfo.Cell.Value = ""
            e.Cancel = True
        Catch
        End Try
    End Sub
End Class
