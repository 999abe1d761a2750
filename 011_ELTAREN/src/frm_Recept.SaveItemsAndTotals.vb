' Code-behind for a form that edits one record held in m_Recept: a contact and an issuing office,
' a grid of items with quantity and price, the split of the total into three amount fields,
' saving, and printing of reports. Adding or deleting items, or editing the grid, goes through
' Recalculate_Recept. It sums the grid into neIZNOS_TOTAL, divides that sum among the amount
' editors and then calls SetAktivnost_i_pdv for the activity codes and tax. Saving needs SetData
' and then ValidateFields to pass, then writes the record, switches the form to mode 2 and reloads
' it. The print buttons work only in mode 2 and only once BILL_ID is positive.
Imports System.Windows.Forms.DialogResult
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Language
Imports System.IO
Imports System.Windows
Imports DRATATO
Imports Infragistics
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Microsoft.Reporting.WinForms
Partial Public Class frm_Recept
    Inherits System.Windows.Forms.Form

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The steps run in a fixed order. SetData must succeed before validation runs, and a failure
    ''' in either step leaves the form as it was. Mode 3 inserts and every other mode updates. After
    ''' writing, the record is refreshed so the form is reloaded from stored values, and the form
    ''' enters mode 2, which is the mode the print buttons require.
    ''' </summary>
    Private Sub btnSave_Click_1(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try

            If Not SetData() Then Exit Sub
            If ValidateFields() Then

                If m_Mode = 3 Then
                    m_Recept.Insert()
                Else
                    m_Recept.Update()
                End If
                ISChanged = True
                m_Recept.Refresh()
                SetMode(2)
                LoadData(m_Recept)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnCancel_Click_1(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Try
            ' In mode 3 the form simply closes. In other modes it sets DialogResult to Cancel, and
            ' WinForms then closes a form that was shown as a dialog.
            If m_Mode = 3 Then
                btnClose_Click(Nothing, Nothing)
            Else
                Me.DialogResult = DialogResult.Cancel
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the current record through frm_BASE_DB_Get, passing action 307 and the record ID,
    ''' and shows it modally. The result is loaded only when isOK is set; otherwise that form's
    ''' error text is shown. Either way the helper form is disposed.
    ''' </summary>
    Public Sub RefreshData()
        Try
            Dim FRM_GET As New frm_BASE_DB_Get
            FRM_GET.SetAction(307, m_Recept.ID)
            FRM_GET.ShowDialog()
            If FRM_GET.isOK Then
                LoadData(FRM_GET.ResObj)
            Else
                MessageBox.Show(FRM_GET.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            FRM_GET.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' The chosen contact's name and ID are stored on the record and the label before any checks
    ''' run. The missing-data checks can therefore only prompt the user and never undo the choice.
    ''' </summary>
    Private Sub btnListContacts_Click(sender As System.Object, e As System.EventArgs) Handles btnListContacts.Click
        Try

            Dim FRM_CLIST As New frm_BASE_ContactList(0, "", True)
            If FRM_CLIST.ShowDialog = DialogResult.OK Then
                m_Recept.CONTACT_NAME = FRM_CLIST.CHOSED_CONTACT_NAME
                lblContact.Text = FRM_CLIST.CHOSED_CONTACT_NAME
                m_Recept.CONTACT_ID = FRM_CLIST.CHOSED_CONTACT_ID

                ' Each check runs only when its setting is on. When only the e-mail is missing the
                ' message starts with a newline, and Trim removes it before the question is added.
                If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MAIL Or G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MOB Then
                    ' Errors while checking or opening the contact detail are swallowed here, so
                    ' the contact already assigned above is kept.
                    Try
                        Dim strContactData As String = ""
                        If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MOB = True And FRM_CLIST.CHOSED_CONTACT_MOBILE = "" Then
                            strContactData = "Kontakt nema unesen broj mobitela!"
                        End If
                        If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MAIL = True And FRM_CLIST.CHOSED_CONTACT_MAIL = "" Then
                            strContactData &= vbNewLine & "Kontakt nema unesen e-mail!"
                        End If
                        If Not strContactData = "" Then
                            strContactData = strContactData.Trim() & vbNewLine & "Želite li unijti podatak koji nedostaje?"
                            If MessageBox.Show(strContactData, "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                                ShowContactDetail(FRM_CLIST.CHOSED_CONTACT_ID, 2, False)
                            End If

                        End If
                    Catch ex As Exception

                    End Try
                End If
            End If
            FRM_CLIST.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub lblContact_Click(sender As System.Object, e As System.EventArgs) Handles lblContact.Click
        Try
            ' Opens the contact detail only when CONTACT_ID differs from its type's default value,
            ' that is, only once a contact has been assigned.
            If Not m_Recept.CONTACT_ID.Equals(Nothing) Then
                ShowContactDetail(m_Recept.CONTACT_ID, 2, False)
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' On a grid data error the offending cell is blanked and the grid's own error handling is
    ''' cancelled, so no error dialog appears.
    ''' </summary>
    Private Sub grdStavke_Error(sender As System.Object, e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles grdStavke.Error
        Try
            e.DataErrorInfo.Cell.Value = ""
            e.Cancel = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Makes sure a row has a quantity and recomputes its total. A blank quantity becomes 1, the
    ''' quantity is rounded to two decimals, and MPC_TOTAL = MPC × quantity; for example MPC 12.50
    ''' and quantity 2.004 give quantity 2 and total 25. IsBussy stays set for the duration and is
    ''' cleared after the Try block, even when an exception occurs.
    ''' </summary>
    Public Sub SetRow(oRow As Infragistics.Win.UltraWinGrid.UltraGridRow, oArticle As FIN_Artical, Optional IS_MPC_RABAT As Boolean = False, Optional dCount As Double = 1, Optional IS_MPC As Boolean = False)
        Try
            IsBussy = True
            If oRow.Cells("KOLICINA").Text = "" Then
                oRow.Cells("KOLICINA").Value = 1
            End If
            oRow.Cells("KOLICINA").Value = Math.Round(oRow.Cells("KOLICINA").Value, 2)
            oRow.Cells("MPC_TOTAL").Value = oRow.Cells("MPC").Value * oRow.Cells("KOLICINA").Value
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        IsBussy = False
    End Sub
    ''' <summary>
    ''' Keeps the cell in edit mode after invalid input, so the user can correct the value in place.
    ''' </summary>
    Private Sub grdStavke_CellDataError(sender As System.Object, e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try
            e.StayInEditMode = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub grdStavke_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try

            ' Delete only flags the row as DELETED and leaves it in the grid; Recalculate_Recept
            ' then skips it when summing.
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
                Recalculate_Recept()
                grdStavke.Focus()
            ElseIf e.Cell.Column.Key = "POMAGALO_SIFRA" Then
                If Not grdStavke.ActiveRow Is Nothing Then
                    Dim iArtID As Integer = GetValue(grdStavke.ActiveRow, "POMAGALO_ID")
                    ShowPomagalo(iArtID)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds every amount field from the grid. The sum is divided among the amount editors by
    ''' two thresholds and the 20% rule below, and the activity and tax fields follow.
    ''' </summary>
    Sub Recalculate_Recept()
        Try
            dTotal = 0
            ' Commits any pending cell edit to the data source, so the loop reads the value the
            ' user just typed.
            grdStavke.UpdateData()

            For I = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(I), "DELETED") Then
                    ' Each non-deleted row's MPC_TOTAL is rounded to two decimals before it is
                    ' added. For example, totals 10.004 and 5.006 add up to 10.00 + 5.01 = 15.01.
                    dTotal += Math.Round(GetValue(grdStavke.Rows(I), "MPC_TOTAL"), 2)
                End If
            Next
            dTotal = RoundDecimal(dTotal, 2)
            neIZNOS_TOTAL.Value = dTotal
            Dim dGornjaGranica As Double
            Dim dDonjaGranica As Double
            ' Two pairs of thresholds are used, chosen by whether the order date falls after the
            ' cutoff date in the code. The lower threshold is the fixed share below the upper one,
            ' and the upper one is where the 20% rule takes over.
            If dtDATUM_NARUDZBE_POMAGALA.Value > New DateTime(2023, 12, 31) Then
                dDonjaGranica = 8.83
                dGornjaGranica = 44.15
            Else
                dDonjaGranica = 6.6
                dGornjaGranica = 33.18
            End If
            ' With a supplementary insurance number present, the share goes to neIZNOS_DOPUNSKO
            ' and the insured-person amount is zero. With the later thresholds, a total of 5 gives
            ' 5 and 0; a total of 20 gives 8.83 and 11.17; a total of 100 gives 20.00 and 80.00.
            ' Because of the < and > tests, a total of exactly 8.83 gives 8.83 and 0.
            If txtBROJ_DOPUNSKOG_OSIGURANJA.Text.Trim() <> "" Then
                neIZNOS_OSIURANE_OSOBE.Value = 0
                If Math.Abs(dTotal) < dGornjaGranica Then
                    If Math.Abs(dTotal) < dDonjaGranica Then
                        neIZNOS_DOPUNSKO.Value = dTotal
                    Else
                        neIZNOS_DOPUNSKO.Value = dDonjaGranica
                    End If
                    If Math.Abs(dTotal) > dDonjaGranica Then
                        neIZNOS_OSNOVNO.Value = dTotal - neIZNOS_DOPUNSKO.Value
                    Else
                        neIZNOS_OSNOVNO.Value = 0
                    End If

                Else
                    neIZNOS_DOPUNSKO.Value = RoundDecimal(dTotal * 0.2, 2)
                    neIZNOS_OSNOVNO.Value = dTotal - neIZNOS_DOPUNSKO.Value
                End If
            Else
                ' Without a supplementary number, the same split is applied to
                ' neIZNOS_OSIURANE_OSOBE. When the exemption box is checked there is no split and
                ' the whole total goes to neIZNOS_OSNOVNO.
                neIZNOS_DOPUNSKO.Value = 0
                If cbOslobodjenje.Checked Then
                    neIZNOS_OSIURANE_OSOBE.Value = 0
                    neIZNOS_OSNOVNO.Value = dTotal
                Else
                    If Math.Abs(dTotal) < dGornjaGranica Then
                        If Math.Abs(dTotal) < dDonjaGranica Then
                            neIZNOS_OSIURANE_OSOBE.Value = dTotal
                        Else
                            neIZNOS_OSIURANE_OSOBE.Value = dDonjaGranica
                        End If
                        If Math.Abs(dTotal) > dDonjaGranica Then
                            neIZNOS_OSNOVNO.Value = dTotal - neIZNOS_OSIURANE_OSOBE.Value
                        Else
                            neIZNOS_OSNOVNO.Value = 0
                        End If
                    Else
                        neIZNOS_OSIURANE_OSOBE.Value = RoundDecimal(dTotal * 0.2, 2)
                        neIZNOS_OSNOVNO.Value = dTotal - neIZNOS_OSIURANE_OSOBE.Value
                    End If
                End If

            End If
            Call SetAktivnost_i_pdv()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' When the user edits either amount by hand, the activity codes and tax are refreshed on
    ''' leaving the field, and the total is not recalculated.
    ''' </summary>
    Private Sub PromjeneVrijednostiNumericEditora(sender As Object, e As EventArgs) Handles neIZNOS_DOPUNSKO.Leave, neIZNOS_OSNOVNO.Leave

        SetAktivnost_i_pdv()
    End Sub
    Public Sub SetAktivnost_i_pdv()
        Try
            ' A zero supplementary amount clears its activity code; any other value takes the
            ' default from the settings.
            If neIZNOS_DOPUNSKO.Value = 0 Then
                txtAKTIVNOST_DOPUNSKO.Text = ""
            Else
                txtAKTIVNOST_DOPUNSKO.Text = G_Postavke_DB.RCPT_AKTIVNOST_DOPUNSKO_DEFAULT
            End If
            If neIZNOS_OSNOVNO.Value = 0 Then
                txtAKTIVNOST_OSNOVNO.Text = G_Postavke_DB.RCPT_AKTIVNOST_OSNOVNO_DEFAULT
            Else
                txtAKTIVNOST_OSNOVNO.Text = G_Postavke_DB.RCPT_AKTIVNOST_OSNOVNO_DEFAULT
            End If


            ' Takes the tax that is already contained in a gross amount: amount × (1 − 100/(100 +
            ' rate)), rounded to two decimals. With a rate of 25, an amount of 125 gives 125 × 0.2
            ' = 25.00.
            neIZNOS_DOPUNSKO_PDV.Value = RoundDecimal(neIZNOS_DOPUNSKO.Value * (1 - (100 / (100 + G_Postavke_DB.RCPT_POMAGALO_TAX_VALUE))), 2)
            neIZNOS_OSNOVNO_PDV.Value = RoundDecimal(neIZNOS_OSNOVNO.Value * (1 - (100 / (100 + G_Postavke_DB.RCPT_POMAGALO_TAX_VALUE))), 2)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            SetDataGridAppearence()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the grid colours and the caption, width, position, alignment and number format of the
    ''' shown columns. The extra flags on the code, name and total columns are passed on to
    ''' GridSettingsColumns.
    ''' </summary>
    Public Sub SetDataGridAppearence()
        Try
            GridSettingsColors(grdStavke, True)
            GridSettingsColumns(grdStavke, "POMAGALO_SIFRA", "Šifra", 100, 0, Infragistics.Win.HAlign.Left, Nothing, True, True, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "POMAGALO_NAZIV", "Pomagalo", 100, 1, Infragistics.Win.HAlign.Left, Nothing, False, True, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "KOLICINA", "Količina", 40, 2, Infragistics.Win.HAlign.Right, "#,##0.##")
            GridSettingsColumns(grdStavke, "VPC", "VPC", 60, 3, Infragistics.Win.HAlign.Right, "#,##0.0000")
            GridSettingsColumns(grdStavke, "MPC", "MPC", 50, 4, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "MPC_TOTAL", "Iznos", 60, 13, Infragistics.Win.HAlign.Right, "#,##0.00", False, True, 0, False, False, True, False)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        Dim FRM_List As frm_ITEM_LIST
        Dim dKolicina As Double
        Try
            ' Picks an item from frm_ITEM_LIST, then asks for a quantity. Both dialogs must return
            ' OK and a row must be active before a row is added to m_dtDataSource.
            FRM_List = New frm_ITEM_LIST(True, 40, True, 750, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            If FRM_List.ShowDialog() = DialogResult.OK Then
                If Not FRM_List.grdItems.ActiveRow Is Nothing Then
                    Dim FRM_KOLICINA As New frm_HELP_NUMERIC_orig("Unesite željenu količinu!", 1, True, 2, False)
                    ' If this dialog is cancelled, no row is added.
                    If FRM_KOLICINA.ShowDialog() = DialogResult.OK Then
                        dKolicina = FRM_KOLICINA.CHOSED_VALUE
                    Else
                        FRM_KOLICINA.Dispose()
                        FRM_List.Dispose()
                        Exit Sub
                    End If
                    FRM_KOLICINA.Dispose()

                    ISChanged = True
                    ' New rows get ID 0 and have their values copied from the first chosen row.
                    Dim vRow As DataRow = m_dtDataSource.Rows.Add
                    vRow("ID") = 0
                    vRow("POMAGALO_NAZIV") = FRM_List.CHOSED_ROWS(0).Cells("PMG_NAZIV").Value
                    vRow("POMAGALO_SIFRA") = FRM_List.CHOSED_ROWS(0).Cells("PMG_SIFRA").Value
                    vRow("POMAGALO_ID") = FRM_List.CHOSED_ROWS(0).Cells("PMG_ID").Value
                    vRow("MPC") = FRM_List.CHOSED_ROWS(0).Cells("PMG_CIJENA_MPC").Value
                    vRow("VPC") = FRM_List.CHOSED_ROWS(0).Cells("PMG_CIJENA_VPC").Value
                    vRow("TAX_ID") = FRM_List.CHOSED_ROWS(0).Cells("PMG_TAX_ID").Value
                    vRow("TAX_VALUE") = FRM_List.CHOSED_ROWS(0).Cells("TAX_VALUE").Value
                    vRow("KOLICINA") = dKolicina
                    ' The row total is built from the price in VPC: the quantity × VPC is rounded
                    ' to two decimals, tax is added, and the result is rounded again. For example,
                    ' quantity 2, VPC 10.005 and tax 25 give 20.01 × 1.25 = 25.0125, stored as
                    ' 25.01.
                    vRow("MPC_TOTAL") = RoundDecimal(RoundDecimal(dKolicina * vRow("VPC"), 2) * (1 + (vRow("TAX_VALUE") / 100)), 2)
                    vRow("DELETED") = False
                    ' Text shown in the grid's DELETE column.
                    vRow("DELETE") = "BRIŠI"
                    Recalculate_Recept()
                End If
                ' Focus returns to the grid whenever the item list was confirmed, even when no row
                ' was active.
                Me.ActiveControl = grdStavke
            End If


            FRM_List.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


    Private Sub btnDelete_Click_1(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        Try
            ' After confirmation the active row is only flagged as deleted, the record is marked
            ' as changed, and the totals are recalculated.
            If Not grdStavke.ActiveRow Is Nothing Then
                If MessageBox.Show("Jeste li sigurni da želite brisati odabranu stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    grdStavke.ActiveRow.Cells("DELETED").Value = True
                    ISChanged = True
                    Recalculate_Recept()
                    Me.ActiveControl = grdStavke
                    grdStavke.UpdateData()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnRacun_Click(sender As Object, e As EventArgs) Handles btnRN_HZZO.Click
        Try
            ' Printing requires a bill, recognised by a positive BILL_ID.
            If m_Recept.BILL_ID <= 0 Then
                MessageBox.Show("Nije kreiran račun maloprodajni račun! ", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                ' The seller order is loaded from SO_ID only on first use and then cached in m_SO,
                ' and its document path is passed to the printer.
                If (m_SO Is Nothing) Then
                    m_SO = New FIN_SellerOrder(m_Recept.SO_ID)
                End If
                Dim str As String = m_SO.GetDocumentPath

                If m_Mode = 2 Then
                    ' Two separate reports are printed, one for the basic amount and one for the
                    ' supplementary amount, each only when its stored amount on m_Recept is
                    ' nonzero. The stored values are used, not the editors, so unsaved edits are
                    ' not printed.
                    If Not m_Recept.IZNOS_OSNOVNO = 0 Then
                        Dim REPORT As New LocalReport
                        Dim fRep As New frm_Report
                        If fRep.ISPIS_RECEPT_RACUN_HZZO_OSNOVNO(REPORT, m_Recept) Then
                            Dim fPrint As New DRATATO.BASE_PrintReport

                            fPrint.PrintReport(REPORT, 1, str, "")

                        End If
                    End If
                    If Not m_Recept.IZNOS_DOPUNSKO = 0 Then
                        Dim REPORT2 As New LocalReport
                        Dim fRep2 As New frm_Report
                        If fRep2.ISPIS_RECEPT_RACUN_HZZO_DOPUNSKO(REPORT2, m_Recept) Then
                            Dim fPrint2 As New DRATATO.BASE_PrintReport
                            fPrint2.PrintReport(REPORT2, 1, str, "")
                        End If
                    End If


                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblSO_Click(sender As System.Object, e As System.EventArgs) Handles lblSO.Click
        ShowSellerOrderDetail(m_Recept.SO_ID)
    End Sub

    Private Sub btnRN_HZZO_POTVRDA_Click(sender As Object, e As EventArgs) Handles btnRN_HZZO_POTVRDA.Click
        Try
            ' Same bill check as the other print button. Here the seller order is loaded, if still
            ' uncached, only after the report was built successfully.
            If m_Recept.BILL_ID <= 0 Then
                MessageBox.Show("Nije kreiran račun maloprodajni račun! ", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else

                If m_Mode = 2 Then
                    Dim REPORT As New LocalReport
                    Dim fRep As New frm_Report
                    If fRep.ISPIS_RECEPT_ISPIS_POLRDJINA(REPORT, m_Recept) Then
                        Dim fPrint As New DRATATO.BASE_PrintReport
                        If (m_SO Is Nothing) Then
                            m_SO = New FIN_SellerOrder(m_Recept.SO_ID)
                        End If
                        Dim str As String = m_SO.GetDocumentPath
                        fPrint.PrintReport(REPORT, 1, str, "")
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListIspostave_Click(sender As Object, e As EventArgs) Handles btnListIspostave.Click
        Try


            ' Opens the item list filtered by the company ID from the database settings. The
            ' chosen ID is stored on the record and the chosen name is shown on the label.
            Dim FRM_LIST As New DRATATO.frm_ITEM_LIST(True, 25, False, 500, 0, G_Postavke_DB.RCPT_HZZO_COMPANY_ID, False)
            If FRM_LIST.ShowDialog() = DialogResult.OK Then
                m_Recept.ISPOSTAVA_ID = FRM_LIST.CHOSED_ID
                lblIspostava.Text = FRM_LIST.CHOSED_NAME
            End If
            FRM_LIST.Dispose()

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
