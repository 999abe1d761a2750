' Saves an incoming bill and, when a new bill is added, fills it with lines from one source: a
' duplicated template bill, a linked warehouse document, or a UBL e-invoice XML. The save handler
' inserts or updates the bill first and then builds `FIN_UlazniRacunArticalItem` lines that carry
' `m_Bill.ID`, so the bill insert must come before any line insert. `LoadStavkeFromPrimka` and the
' three `Calculate…_PRIMKA` functions read row totals from `m_SkladDoc` and turn them into one
' line per tax group, plus refund-fee and dependent-cost lines. State shared across the form
' includes `m_Bill`, `m_SkladDoc`, `m_Bill_Template`, `m_e_bill_xml`, the cached `G_TaxGroups`
' table and the public `ISChanged` flag. Every successful path ends by reloading the bill into the
' form.
Imports System.Globalization
Imports System.Windows.Forms
Imports DRATATO
Partial Public Class frm_FIN_UlazniRacun
    Inherits System.Windows.Forms.Form

#Region "Local Varibles"
    ''' <summary>
    ''' Public flag, set to True after a save, after copying or importing lines, or when the
    ''' payments dialog reports a change, so code holding this form can tell that stored data
    ''' changed.
    ''' </summary>
    Public ISChanged As Boolean = False
    Private m_FileCount As Integer = 0
#End Region
#Region "Save"
    ''' <summary>
    ''' Copies the form into `m_Bill`, validates it, then inserts (add mode) or updates (other
    ''' modes). After an insert it optionally creates lines from at most one source.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try
            ' The warning appears only when the receipt carries a company (ID above zero) that
            ' differs from the bill's company. Answering No stops the save before `SetData` and
            ' moves focus to the company picker, and Yes carries on.
            If (m_Bill.PRM_COMPANY_ID > 0) And (m_Bill.PRM_COMPANY_ID <> m_Bill.COMPANY_ID) Then
                If MessageBox.Show("Postavljena firma za ulazni račun nije jednaka postavljenoj firmi u primci!" & vbNewLine & "Želite li nastaviti?", "Info", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    btnListComp.Focus()
                    Exit Sub
                End If
            End If

            ' `ValidateFields` runs after `SetData`, so it checks whatever `SetData` put into
            ' `m_Bill`. If validation fails, nothing is written.
            SetData()
            If ValidateFields() Then
                ' The bill is inserted before any line is built, because every line sets `BILL_ID`
                ' from `m_Bill.ID`.
                If m_mode = FormMode.Add Then
                    m_Bill.Insert()

                    ' The sources are tried in a fixed order: template bill, then warehouse
                    ' document, then e-invoice XML. Only the first one that is not Nothing is
                    ' used.
                    If m_Bill_Template IsNot Nothing Then
                        If m_Bill_Template.dtArticals.Rows.Count > 0 Then
                            If MessageBox.Show("Želite li prenjeti stavke dupliciranog ulaznog računa?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                Dim art As FIN_UlazniRacunArticalItem = New FIN_UlazniRacunArticalItem
                                ' Each template row's `URA_ID` loads that existing line. The line
                                ' is pointed at the new bill and saved with `Insert`, not
                                ' `Update`.
                                For i = 0 To m_Bill_Template.dtArticals.Rows.Count - 1
                                    Dim URA_ID As Integer = GetValue(m_Bill_Template.dtArticals.Rows(i), "URA_ID")
                                    art = New FIN_UlazniRacunArticalItem(URA_ID)
                                    art.BILL_ID = m_Bill.ID
                                    art.Insert()
                                Next
                                ' The bill is written again once its copied lines exist, and the
                                ' form is then reloaded from `m_Bill`.
                                m_Bill.Update()
                                ISChanged = True
                                LoadData(m_Bill)
                            End If
                        End If
                    ElseIf m_SkladDoc IsNot Nothing Then
                        ' A document flagged `IS_OTKUPNI_BLOK` becomes a single lump goods line
                        ' plus one dependent-cost line, both at a zero rate. Any other document
                        ' goes to `LoadStavkeFromPrimka`, which splits it by tax group.
                        If m_SkladDoc.IS_OTKUPNI_BLOK Then
                            If MessageBox.Show("Želite li unjeti veleprodajni iznos skladišnog dokumenta kao iznos ulaznog računa?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                Try
                                    ' Failures while building the lines are reported here, and
                                    ' whatever got inserted is still reloaded below.
                                    Try
                                        ' The goods amount is the sum of `SDS_PRICE_STAVKA_TOTAL`
                                        ' minus the per-unit dependent cost times the count.
                                        ' Example: totals 100 and 50, with one row at 2 × 5 units,
                                        ' gives 150 − 10 = 140.
                                        Dim stavke_total_sum As Double
                                        For i = 0 To m_SkladDoc.dtStavke.Rows.Count - 1
                                            stavke_total_sum += GetValue(m_SkladDoc.dtStavke.Rows(i), "SDS_PRICE_STAVKA_TOTAL")
                                        Next
                                        stavke_total_sum -= CalculateZavisniTrosak_PRIMKA()

                                        Dim stavkaUra As FIN_UlazniRacunArticalItem = New FIN_UlazniRacunArticalItem
                                        ' The tax ID is looked up for a value of 0 and `Stopa`
                                        ' stays 0, so the tax product on both lines here is zero.
                                        Dim TAX_ID As Integer = GetTaxIDByValue(0, 0, True, False)
                                        Dim Stopa As Double = 0
                                        Dim Is_PP As Boolean = False
                                        stavkaUra.BILL_ID = m_Bill.ID
                                        stavkaUra.TAXES_ID = TAX_ID
                                        stavkaUra.PRICE = stavke_total_sum
                                        stavkaUra.STAVKA_IZNOS = stavke_total_sum
                                        stavkaUra.STAVKA_TAX = RoundDecimal(stavke_total_sum * Stopa / 100, 2)
                                        stavkaUra.DISCOUNT = 0
                                        stavkaUra.COUNT = 1
                                        stavkaUra.STAVKA_OPIS = "Roba iz dokumenta " & m_SkladDoc.DOC_ZAGLAVLJE_LABEL
                                        stavkaUra.TAX_USKLADJENJE = 0
                                        ' The Double amount is converted to Boolean, so a zero
                                        ' amount skips the insert while any non-zero amount,
                                        ' negative included, is inserted.
                                        If stavkaUra.PRICE Then stavkaUra.Insert()

                                        'ZAVISNI TROŠAK
                                        Dim zavisni_sum As Double = 0
                                        ' Only dependent-cost rows with `SDZ_PART_OF_BILL` set are
                                        ' counted. Example: rows of 30 (flagged) and 20 (not
                                        ' flagged) give 30.
                                        For i = 0 To m_SkladDoc.dtZavisniTroskovi.Rows.Count - 1
                                            Dim PART_OF_BILL As Boolean = GetValue(m_SkladDoc.dtZavisniTroskovi.Rows(i), "SDZ_PART_OF_BILL")
                                            If PART_OF_BILL Then
                                                zavisni_sum += GetValue(m_SkladDoc.dtZavisniTroskovi.Rows(i), "SDZ_PRICE")
                                            End If
                                        Next

                                        stavkaUra = New FIN_UlazniRacunArticalItem
                                        stavkaUra.BILL_ID = m_Bill.ID
                                        stavkaUra.TAXES_ID = TAX_ID
                                        stavkaUra.PRICE = zavisni_sum
                                        stavkaUra.STAVKA_IZNOS = zavisni_sum
                                        stavkaUra.STAVKA_TAX = RoundDecimal(zavisni_sum * Stopa / 100, 2)
                                        stavkaUra.DISCOUNT = 0
                                        stavkaUra.COUNT = 1
                                        stavkaUra.STAVKA_OPIS = "ZAVISNI TROŠAK "
                                        stavkaUra.TAX_USKLADJENJE = 0
                                        If stavkaUra.PRICE Then stavkaUra.Insert()
                                    Catch ex As Exception
                                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                                    End Try
                                    ' Reached even when line building failed in the inner Try, so
                                    ' the lines that were already inserted show up on the form.
                                    RefreshData()
                                    ISChanged = True
                                    LoadData(m_Bill)
                                Catch ex As Exception
                                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                                End Try
                            End If
                        Else
                            ' Answering No leaves the new bill with no lines.
                            If MessageBox.Show("Želite li unjeti veleprodajni iznos skladišnog dokumenta grupiran po poreznim stopama artikala?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                LoadStavkeFromPrimka()
                            End If
                        End If
                    ElseIf Not m_e_bill_xml Is Nothing Then
                        ' Amounts in the XML are parsed with "." as the decimal mark and no group
                        ' separator, so the result does not depend on the machine's regional
                        ' settings.
                        nfi = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                        nfi.CurrencyDecimalSeparator = "."
                        nfi.NumberDecimalSeparator = "."
                        nfi.NumberGroupSeparator = ""
                        nfi.NumberDecimalDigits = 2

                        ' The tax group table is loaded once and reused from `G_TaxGroups` on
                        ' later saves.
                        If G_TaxGroups Is Nothing Then GetAllTaxes()
                        ' Each UBL `cac:TaxSubtotal` becomes one bill line, built from its taxable
                        ' amount and its tax category percent.
                        Dim ListaStavki = m_e_bill_xml.GetElementsByTagName("cac:TaxSubtotal")
                        Dim inv_value As String
                        Dim Taxable_Amount As Double
                        Dim TAX_VALUE As Double
                        Dim Is_PP As Boolean
                        ' `Taxable_Amount` and `TAX_VALUE` are declared outside the loop. A
                        ' subtotal with an empty value therefore reuses the previous subtotal's
                        ' number, or 0 on the first pass. A missing element makes the `(0)` index
                        ' throw, which jumps to the outer Catch and leaves earlier lines inserted.
                        For Each inv_node In ListaStavki
                            inv_value = inv_node.GetElementsByTagName("cbc:TaxableAmount")(0).innerText
                            If inv_value <> "" Then
                                Taxable_Amount = Convert.ToDouble(Decimal.Parse(inv_value, nfi))
                            End If

                            inv_value = inv_node.GetElementsByTagName("cac:TaxCategory")(0).GetElementsByTagName("cbc:Percent")(0).innerText
                            If inv_value <> "" Then
                                TAX_VALUE = Convert.ToDouble(Decimal.Parse(inv_value, nfi))
                            End If

                            inv_value = inv_node.GetElementsByTagName("cac:TaxCategory")(0).GetElementsByTagName("cbc:ID")(0).innerText
                            If inv_value = "S" Then
                                Is_PP = False
                            End If

                            Dim stavkaUra As FIN_UlazniRacunArticalItem = New FIN_UlazniRacunArticalItem
                            ' The percent is mapped to a tax ID and also used directly as the
                            ' rate. Example: `TaxableAmount` 100.00 with `Percent` 25 gives
                            ' `PRICE` 100, `STAVKA_TAX` 25 and a description ending in "25".
                            Dim TAX_ID As Integer = GetTaxIDByValue(TAX_VALUE, 0, True, False)
                            Dim Stopa As Double = TAX_VALUE
                            stavkaUra.BILL_ID = m_Bill.ID
                            stavkaUra.TAXES_ID = TAX_ID
                            stavkaUra.PRICE = Taxable_Amount
                            stavkaUra.STAVKA_IZNOS = Taxable_Amount
                            stavkaUra.STAVKA_TAX = RoundDecimal(Taxable_Amount * Stopa / 100, 2)
                            stavkaUra.DISCOUNT = 0
                            stavkaUra.COUNT = 1
                            stavkaUra.STAVKA_OPIS = "eRačun PDV: " & TAX_VALUE.ToString
                            stavkaUra.TAX_USKLADJENJE = 0
                            If stavkaUra.PRICE Then stavkaUra.Insert()
                        Next

                        ' The XML reference is cleared once the import is done. Because the branch
                        ' tests for Nothing, a later save does not import the same invoice again.
                        m_e_bill_xml = Nothing
                        RefreshData()
                        LoadData(m_Bill)

                    End If
                    ' Every add-mode path ends here, so the form reloads even when no lines were
                    ' created.
                    ISChanged = True
                    LoadData(m_Bill)
                Else
                    ' In edit mode the bill is only updated, and no lines are generated.
                    m_Bill.Update()
                    ISChanged = True
                    LoadData(m_Bill)
                End If
            End If
        Catch ex As Exception
            ' On any failure the XML reference is dropped as well, so a repeated save will not
            ' rerun a partial import.
            m_e_bill_xml = Nothing
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds lines from `m_SkladDoc`: one per tax group that has goods, one refund-fee line at a
    ''' zero rate, and one dependent-cost line at a configured tax. Errors while building are
    ''' reported, but the bill is still reloaded and marked changed.
    ''' </summary>
    Public Sub LoadStavkeFromPrimka()
        Try
            Dim Zavisni_TROSKOVI_SUM As Double = CalculateZavisniTrosak_PRIMKA()

            Try
                If G_TaxGroups Is Nothing Then GetAllTaxes()
                ' Each tax group yields a line whose amount is that group's goods total after the
                ' dependent share is removed. Example: rate 25 with an amount of 180 gives tax 45.
                ' Groups that come to zero are skipped by the `PRICE` test.
                For ro As Integer = 0 To G_TaxGroups.Rows.Count - 1
                    Dim stavkaUra As FIN_UlazniRacunArticalItem = New FIN_UlazniRacunArticalItem
                    Dim TAX_ID As Integer = GetValue(G_TaxGroups.Rows(ro), "TAX_ID")
                    Dim Stopa As Double = GetValue(G_TaxGroups.Rows(ro), "TAX_VALUE")
                    Dim Is_PP As Boolean = GetValue(G_TaxGroups.Rows(ro), "TAX_IS_PP_MARZA")
                    Dim VPC As Double = CalculateVPC_PRIMKA(TAX_ID)
                    stavkaUra.BILL_ID = m_Bill.ID
                    stavkaUra.TAXES_ID = TAX_ID
                    stavkaUra.PRICE = VPC
                    stavkaUra.STAVKA_IZNOS = VPC
                    stavkaUra.STAVKA_TAX = RoundDecimal(VPC * Stopa / 100, 2)
                    stavkaUra.DISCOUNT = 0
                    stavkaUra.COUNT = 1
                    stavkaUra.STAVKA_OPIS = "Roba iz dokumenta " & m_SkladDoc.DOC_ZAGLAVLJE_LABEL
                    stavkaUra.TAX_USKLADJENJE = 0
                    If stavkaUra.PRICE Then stavkaUra.Insert()
                Next

                'STOPA ZA POVRATNU NAKNADU
                Dim stavkaUraPN As FIN_UlazniRacunArticalItem = New FIN_UlazniRacunArticalItem
                ' The refund fee goes on a zero-rate line, using the tax ID found for a value of
                ' 0.
                Dim TAX_ID_PN As Integer = GetTaxIDByValue(0, 0, True, False)
                Dim Stopa_PN As Double = 0
                Dim Is_PP_PN As Boolean = False
                Dim VPC_PN As Double = Calculate_PovratnaNaknada_PRIMKA()
                stavkaUraPN.BILL_ID = m_Bill.ID
                stavkaUraPN.TAXES_ID = TAX_ID_PN
                stavkaUraPN.PRICE = VPC_PN
                stavkaUraPN.STAVKA_IZNOS = VPC_PN
                stavkaUraPN.STAVKA_TAX = RoundDecimal(VPC_PN * Stopa_PN / 100, 2)
                stavkaUraPN.DISCOUNT = 0
                stavkaUraPN.COUNT = 1
                stavkaUraPN.STAVKA_OPIS = "Povratna naknada iz dokumenta " & m_SkladDoc.DOC_ZAGLAVLJE_LABEL
                stavkaUraPN.TAX_USKLADJENJE = 0
                If stavkaUraPN.PRICE Then stavkaUraPN.Insert()


                'ZAVISNI TROŠAK
                Dim zavisni_sum As Double = 0
                For i = 0 To m_SkladDoc.dtZavisniTroskovi.Rows.Count - 1
                    Dim PART_OF_BILL As Boolean = GetValue(m_SkladDoc.dtZavisniTroskovi.Rows(i), "SDZ_PART_OF_BILL")
                    If PART_OF_BILL Then
                        zavisni_sum += GetValue(m_SkladDoc.dtZavisniTroskovi.Rows(i), "SDZ_PRICE")
                    End If
                Next

                ' The tax ID is an Integer used as a condition, so a non-zero local setting wins,
                ' then the database default. When both are 0, no dependent-cost line is created.
                ' Example: a sum of 40 at a rate of 25 gives tax 10.
                If G_Postavke_LOCAL.FIN_URA_ZAVISNI_DEFAULT_TAX_ID Then
                    Dim stavkaUra As FIN_UlazniRacunArticalItem = New FIN_UlazniRacunArticalItem
                    Dim TAX_ID As Integer = G_Postavke_LOCAL.FIN_URA_ZAVISNI_DEFAULT_TAX_ID
                    Dim Stopa As Double = GetTaxValueByID(TAX_ID)
                    Dim Is_PP As Boolean = False
                    Dim VPC As Double = zavisni_sum
                    stavkaUra.BILL_ID = m_Bill.ID
                    stavkaUra.TAXES_ID = TAX_ID
                    stavkaUra.PRICE = VPC
                    stavkaUra.STAVKA_IZNOS = VPC
                    stavkaUra.STAVKA_TAX = RoundDecimal(VPC * Stopa / 100, 2)
                    stavkaUra.DISCOUNT = 0
                    stavkaUra.COUNT = 1
                    stavkaUra.STAVKA_OPIS = "ZAVISNI TROŠAK "
                    stavkaUra.TAX_USKLADJENJE = 0
                    If stavkaUra.PRICE Then stavkaUra.Insert()
                ElseIf G_Postavke_DB.DEFAULT_TAX_ID Then
                    Dim stavkaUra As FIN_UlazniRacunArticalItem = New FIN_UlazniRacunArticalItem
                    Dim TAX_ID As Integer = G_Postavke_DB.DEFAULT_TAX_ID
                    Dim Stopa As Double = GetTaxValueByID(TAX_ID)
                    Dim Is_PP As Boolean = False
                    Dim VPC As Double = zavisni_sum
                    stavkaUra.BILL_ID = m_Bill.ID
                    stavkaUra.TAXES_ID = TAX_ID
                    stavkaUra.PRICE = VPC
                    stavkaUra.STAVKA_IZNOS = VPC
                    stavkaUra.STAVKA_TAX = RoundDecimal(VPC * Stopa / 100, 2)
                    stavkaUra.DISCOUNT = 0
                    stavkaUra.COUNT = 1
                    stavkaUra.STAVKA_OPIS = "ZAVISNI TROŠAK "
                    stavkaUra.TAX_USKLADJENJE = 0
                    If stavkaUra.PRICE Then stavkaUra.Insert()
                End If
            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try

            RefreshData()
            ISChanged = True
            LoadData(m_Bill)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sums `SDS_PRICE_STAVKA_TOTAL` for rows whose `SDS_TAX_ID` matches, then subtracts the
    ''' per-unit dependent cost times the count for those rows. Example: totals 120 + 80 with
    ''' dependent 2 × 10 give 180. The document is loaded from `m_Bill.SKL_DOC_ID` if it is not yet
    ''' in memory. Exceptions are swallowed, and whatever was summed before the error is returned.
    ''' </summary>
    Public Function CalculateVPC_PRIMKA(ByVal _TAX_ID As Integer) As Double
        Dim VPC_SUM As Double
        Dim VPC_ZAVISNI_SUM As Double
        Try
            If m_SkladDoc Is Nothing Then m_SkladDoc = New RM_Document(m_Bill.SKL_DOC_ID)
            For i = 0 To m_SkladDoc.dtStavke.Rows.Count - 1
                If GetValue(m_SkladDoc.dtStavke.Rows(i), "SDS_TAX_ID") = _TAX_ID Then
                    VPC_SUM += GetValue(m_SkladDoc.dtStavke.Rows(i), "SDS_PRICE_STAVKA_TOTAL")
                    VPC_ZAVISNI_SUM += GetValue(m_SkladDoc.dtStavke.Rows(i), "SDS_PRICE_JED_ZAVISNI") * GetValue(m_SkladDoc.dtStavke.Rows(i), "SDS_COUNT")
                End If
            Next
            VPC_SUM -= VPC_ZAVISNI_SUM
        Catch ex As Exception

        End Try
        Return VPC_SUM
    End Function
    ''' <summary>
    ''' Returns the sum of `SDS_PN` times `SDS_COUNT` over all document rows. This function does not
    ''' load `m_SkladDoc`, so with no document the caught exception makes it return 0.
    ''' </summary>
    Public Function Calculate_PovratnaNaknada_PRIMKA() As Double
        Dim PN_SUM As Double
        Try
            For i = 0 To m_SkladDoc.dtStavke.Rows.Count - 1
                PN_SUM += GetValue(m_SkladDoc.dtStavke.Rows(i), "SDS_PN") * GetValue(m_SkladDoc.dtStavke.Rows(i), "SDS_COUNT")
            Next
        Catch ex As Exception

        End Try
        Return PN_SUM
    End Function
    ''' <summary>
    ''' Returns the per-unit dependent cost times the count over all rows, whatever their tax. This
    ''' equals the amounts `CalculateVPC_PRIMKA` subtracts, added up across every tax ID. With no
    ''' document it returns 0.
    ''' </summary>
    Public Function CalculateZavisniTrosak_PRIMKA() As Double
        Dim PN_SUM As Double
        Try
            For i = 0 To m_SkladDoc.dtStavke.Rows.Count - 1
                PN_SUM += GetValue(m_SkladDoc.dtStavke.Rows(i), "SDS_PRICE_JED_ZAVISNI") * GetValue(m_SkladDoc.dtStavke.Rows(i), "SDS_COUNT")
            Next
        Catch ex As Exception

        End Try
        Return PN_SUM
    End Function
#End Region
#Region "BTN"
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub
    ''' <summary>
    ''' When the edit check fails, the form stays in its current mode.
    ''' </summary>
    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        If Not CanEdit_ULAZNI_BILLS(m_Bill, True) Then Exit Sub
        SetMode(FormMode.Edit)
    End Sub
    ''' <summary>
    ''' In edit mode, cancel reloads the bill from storage and throws away values typed into the
    ''' form. In any other mode it closes the form.
    ''' </summary>
    Private Sub btnCancel_Click_1(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        If m_mode = FormMode.Edit Then
            RefreshData()

        Else
            Close()
        End If

    End Sub
#End Region
    ''' <summary>
    ''' Builds a new bill object from `m_Bill.ID` and loads it, so the form shows the stored data
    ''' rather than the in-memory `m_Bill`.
    ''' </summary>
    Public Sub RefreshData()
        Try
            Dim sfk As FIN_UlazniRacun
            sfk = New FIN_UlazniRacun(m_Bill.ID)
            LoadData(sfk)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by two menu items. It copies the text of whichever control opened the context menu.
    ''' The False argument means the text is not kept on the clipboard after the application exits,
    ''' and errors are ignored.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim tsmi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim parentMenu As ContextMenuStrip = CType(tsmi.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(parentMenu.SourceControl.Text, False)
        Catch ex As Exception
        End Try
    End Sub



    ''' <summary>
    ''' Clears the link behind the label the menu was opened on, setting its ID to 0 or to
    ''' `Guid.Empty` for the contact. Nothing happens in Browse mode or for other controls.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        If m_mode <> FormMode.Browse Then
            Dim tsmi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim parentMenu As ContextMenuStrip = CType(tsmi.Owner, ContextMenuStrip)

            If parentMenu.SourceControl.Equals(lblCompany) Then
                m_Bill.COMPANY_ID = 0
                lblCompany.Text = ""
            ElseIf parentMenu.SourceControl.Equals(lblContact) Then
                m_Bill.CONTACT_ID = System.Guid.Empty
                lblContact.Text = ""
            ElseIf parentMenu.SourceControl.Equals(lblProfitniCentar) Then
                m_Bill.PROFITNI_CENTAR_ID = 0
                lblProfitniCentar.Text = ""
            ElseIf parentMenu.SourceControl.Equals(lblSklDoc) Then
                m_Bill.SKL_DOC_ID = 0
                lblSklDoc.Text = ""
            ElseIf parentMenu.SourceControl.Equals(lblSN_Label) Then
                m_Bill.SN_ID = 0
                lblSN_Label.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' The payment type changes only when the dialog returns OK with an ID above zero. The name and
    ''' the ID are then set together.
    ''' </summary>
    Private Sub btnListPaymentType_Click(sender As System.Object, e As System.EventArgs) Handles btnListPaymentType.Click
        Try
            Dim frm As frm_BASE_PaymentTypeista = New frm_BASE_PaymentTypeista(True, False, False, False, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_PT_ID > 0 Then
                    m_Bill.PAYMENT_TYPE = frm.CHOSED_PT_NAME
                    lblPaymentType.Text = frm.CHOSED_PT_NAME
                    m_Bill.PAYMENT_TYPE_ID = frm.CHOSED_PT_ID
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads and marks the bill changed only when the payments dialog reports a change, and
    ''' disposes the dialog afterwards.
    ''' </summary>
    Private Sub btnPlacanja_Click(sender As Object, e As System.EventArgs) Handles btnPlacanja.Click
        Try
            Dim frm As frm_FIN_ZatvaranjaLista = New frm_FIN_ZatvaranjaLista(m_Bill)
            frm.ShowDialog()
            If frm.IsChanged Then
                ISChanged = True
                RefreshData()
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnArticleList_Click(sender As Object, e As EventArgs)
        Try
            ' The third argument is True whenever the line grid does not allow new rows, so the
            ' article list follows the grid's edit state.
            m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(4, False, grdStavke.DisplayLayout.Override.AllowAddNew <> Infragistics.Win.UltraWinGrid.AllowAddNew.Yes, -1, False, False, False, 3, False, "", True, "", False, 2, False)
            m_FRM_LIST_ARTICALS.ShowDialog()
            m_FRM_LIST_ARTICALS.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


#Region "Printing"
    Private Sub btnPrintPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPrintPreview.Click
        Try
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#Region "Printing"
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint_A4.Click
        Try
            If m_mode = FormMode.Browse Then
                Dim lr As New Microsoft.Reporting.WinForms.LocalReport
                Dim rpt As New frm_Report

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' The bill type is set only when the dialog returns OK and has an active row, and the list
    ''' form is disposed in both cases.
    ''' </summary>
    Private Sub btnListBillType_Click(sender As Object, e As EventArgs) Handles btnListBillType.Click
        Try
            Dim frmList As frm_ITEM_LIST = New frm_ITEM_LIST(True, CommonArticalGrp.FIN_Artikli, False, 550, 4, 0, False, False, Nothing, System.Guid.Empty, "", False, "", False, False)
            If frmList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not frmList.grdItems.ActiveRow Is Nothing Then
                    m_Bill.BILL_VRSTA_ID = frmList.CHOSED_ID
                    lblBillType.Text = frmList.CHOSED_NAME
                End If
            End If
            frmList.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
