' Manages the line items of an optometry service order, which are held in m_dtDataSource and shown
' in grdStavke, and handles printing, a contact findings list and a reservation link. Adding an
' item opens an entry dialog chosen by m_SKLADISTE_TIP, copies the entered values into a new
' DataRow and sets ISChanged. Deleting an item sets the row's DELETED column and does not remove
' the row. Adding and deleting are both refused when the order has a BILL_ID and the local setting
' SER_CAN_BILLED_NALOG_CHANGE is off. Printing fills a LocalReport, prints it and then starts the
' bwFileSave background worker.
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Reporting.WinForms
Imports System.ComponentModel
Imports Newtonsoft.Json
Imports System.Web

Partial Public Class frm_SER_ServisniNalog_OPTOMETRIJA
    Inherits System.Windows.Forms.Form

#Region "STAVKE"

    Private Sub btnAddGUEST_Click(sender As Object, e As EventArgs) Handles btnAddGUEST.Click
        Try

            ' And does not short-circuit, so both operands are always evaluated; editing is
            ' blocked only when both conditions hold.
            If m_Nalog.BILL_ID > 0 And Not G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE Then
                MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            ' Type 2 uses the MPC entry dialog, type 1 the VPC dialog and type 0 offers the
            ' settings form; any other value makes the click do nothing.
            If m_SKLADISTE_TIP = 2 Then
                Using MPC_ADD As New frm_SER_NALOG_ITEM_MPC(m_Nalog, G_Postavke_LOCAL.Show_OPIS, 1D, "")
                MPC_ADD.SetMode(3)
                MPC_ADD.ShowDialog()
                If MPC_ADD.ISChanged Then
                    ' A duplicate article only triggers a warning; answering No leaves the sub,
                    ' and the Using block still disposes the dialog.
                    If ArticalAlreadyExists(MPC_ADD.m_Imput_SN.ArticleID) Then
                        If MessageBox.Show("Artikal je već unesen u nalog! Želite li nastaviti s unosom?", "Upit", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
                    End If

                    ISChanged = True
                    With MPC_ADD.m_Imput_SN
                        ' Rows.Add() with no values appends an empty row to the table at once, and
                        ' the fields below fill it in place.
                        Dim row As DataRow = m_dtDataSource.Rows.Add()
                        row("ID") = 0
                        row("NAZIV") = .ARTIKAL
                        row("OPIS") = .ARTIKAL_OPIS
                        row("ARTIKAL_ID") = .ArticleID
                        row("PDV_ID") = .TAXES_ID
                        row("CODE") = .SIFRA
                        row("QUANTITY") = .COUNT
                        row("RABAT") = .DISCOUNT
                        row("JED_MJERE") = .ARTIKAL_MJERA
                        row("DESCRIPTION_ADDITIONAL") = .ARTIKAL_OPIS2
                        row("DELETED") = False
                        row("DELETE") = "BRIŠI"

                        row("MPC") = .MPC
                        row("MPC_RABAT") = .MPC_WITH_DISCOUNT
                        ' The total is not rounded and gets 0.0001 added; for example,
                        ' MPC_WITH_DISCOUNT 12.345 and COUNT 2 store 24.6901.
                        row("TOTAL_MPC") = .MPC_WITH_DISCOUNT * .COUNT + 0.0001
                        '********************************
                        row("PRICE") = .PRICE
                        ' The discount is a percentage; for example, PRICE 100 and DISCOUNT 15
                        ' give 100 × (1 − 0.15) = 85.
                        row("PRICE_RABAT") = .PRICE * (1 - (.DISCOUNT / 100))
                        ' This reads PRICE_RABAT back from the row as an Object and multiplies it
                        ' late-bound by COUNT, then rounds to two places; for example, 3 × 85
                        ' gives 255.00.
                        row("TOTAL_VPC") = RoundDecimal(.COUNT * row("PRICE_RABAT"), 2)
                        '*********************************************

                        row("PDV") = .TAX_value
                        ' PDV_ID is written a second time with the same TAXES_ID value set earlier
                        ' in the block.
                        row("PDV_ID") = .TAXES_ID
                        row("USER_ASIGNED_ID") = .USER_ID
                        row("USER_ASIGNED") = .USER
                        row("IS_USLUGA") = .ARTICAL_IS_USLUGA
                        row("SNA_IS_DODATNO") = .IS_DODATNO
                        ' Focus returns to the grid so the user sees the new row.
                        Me.ActiveControl = grdStavke
                    End With

                End If
                End Using
            ElseIf m_SKLADISTE_TIP = 1 Then
                ' The VPC dialog takes the same path as the MPC branch and maps its result into
                ' the same columns with the same price formulas.
                Using VPC_ADD As New frm_SER_NALOG_ITEM_VPC(m_Nalog, "")
                VPC_ADD.SetMode(3)
                VPC_ADD.ShowDialog()
                If VPC_ADD.ISChanged Then
                    If ArticalAlreadyExists(VPC_ADD.m_Imput_SN.ArticleID) Then
                        If MessageBox.Show("Artikal je već unesen u nalog! Želite li nastaviti s unosom?", "Upit", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
                    End If

                    ISChanged = True
                    With VPC_ADD.m_Imput_SN
                        Dim row As DataRow = m_dtDataSource.Rows.Add()
                        row("ID") = 0
                        row("NAZIV") = .ARTIKAL
                        row("OPIS") = .ARTIKAL_OPIS
                        row("ARTIKAL_ID") = .ArticleID
                        row("PDV_ID") = .TAXES_ID
                        row("CODE") = .SIFRA
                        row("QUANTITY") = .COUNT
                        row("RABAT") = .DISCOUNT
                        row("JED_MJERE") = .ARTIKAL_MJERA
                        row("DESCRIPTION_ADDITIONAL") = .ARTIKAL_OPIS2
                        row("DELETED") = False
                        row("DELETE") = "BRIŠI"
                        '************************
                        row("MPC") = .MPC
                        row("MPC_RABAT") = .MPC_WITH_DISCOUNT
                        row("TOTAL_MPC") = .MPC_WITH_DISCOUNT * .COUNT + 0.0001
                        '********************************
                        row("PRICE") = .PRICE
                        row("PRICE_RABAT") = .PRICE * (1 - (.DISCOUNT / 100))
                        row("TOTAL_VPC") = RoundDecimal(.COUNT * row("PRICE_RABAT"), 2)
                        '********************************

                        row("PDV") = .TAX_value
                        row("PDV_ID") = .TAXES_ID
                        row("USER_ASIGNED_ID") = .USER_ID
                        row("USER_ASIGNED") = .USER
                        row("IS_USLUGA") = .ARTICAL_IS_USLUGA
                        row("SNA_IS_DODATNO") = .IS_DODATNO
                        Me.ActiveControl = grdStavke
                    End With

                End If
                End Using
            ElseIf m_SKLADISTE_TIP = 0 Then
                ' No item is added on this click; if the user opens the settings, the type is read
                ' again from SER_SKLADISTE_ID, so the next click can take the MPC or VPC branch.
                If MessageBox.Show("Nije postavljeno skladište za servis. Želite li postaviti potrebnu opciju?",
                                   "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Dim frm_system As New frm_Admin_SYSTEM_SERVIS()
                    frm_system.RefreshData()
                    frm_system.ShowDialog()
                    frm_system.Dispose()
                    m_SKLADISTE_TIP = GetSkladisteTypeBySklad_ID(G_Postavke_DB.SER_SKLADISTE_ID)
                End If
            End If

        Catch ex As Exception
            ' Any exception from the dialogs or the row filling is shown only as an information
            ' message, and a row that is already appended stays in the table.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnGridSettings_Click_1(sender As Object, e As EventArgs) Handles btnGridSettings.Click
        Try
            Dim frmGridSettigns As New frm_GRID_SETTINGS(False)
            ' The grid appearance is reapplied only when the settings dialog returns OK.
            If frmGridSettigns.ShowDialog = Windows.Forms.DialogResult.OK Then
                SetDataGridAppearence()
            End If
            frmGridSettigns.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_InitializeLayout_1(sender As Object, e As InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            ' InitializeLayout fires each time the grid builds its layout, so the stored
            ' appearance is applied again after every rebind.
            SetDataGridAppearence()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDelete_Click_1(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            If m_Nalog.BILL_ID > 0 And Not G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE Then
                MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' A choice dialog returns 1 to delete the active row, 2 to delete all rows or 3 to
            ' cancel.
            Using frm As New frm_BASE_ChoseFORM(True)
            frm.ADD_OPTION(1, "Brisanje odabrane stavke", 0)
            frm.ADD_OPTION(2, "Brisanje svih stavki", 0)
            frm.ADD_OPTION(3, "Odustani", 0)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frm.OptionChosed = 3 Then Exit Sub

                ' When m_mode is 2, the chosen option is ignored and nothing is flagged.
                If m_mode = 2 Then
                    Exit Sub
                End If

                If frm.OptionChosed = 1 Then
                    Dim activeRow As Infragistics.Win.UltraWinGrid.UltraGridRow = grdStavke.ActiveRow
                    If activeRow IsNot Nothing Then
                        ' The row is only flagged as DELETED, and UpdateData commits the grid edit
                        ' to the underlying DataTable; if there is no active row, nothing changes
                        ' and ISChanged stays as it was.
                        activeRow.Cells("DELETED").Value = True
                        ISChanged = True
                        Me.ActiveControl = grdStavke
                        grdStavke.UpdateData()
                    End If
                ElseIf frm.OptionChosed = 2 Then
                    ' Every row is flagged, including rows already flagged; with an empty table
                    ' the loop runs zero times but ISChanged is still set.
                    For I = 0 To m_dtDataSource.Rows.Count - 1
                        m_dtDataSource.Rows(I)("DELETED") = True
                    Next
                    ISChanged = True
                    Me.ActiveControl = grdStavke
                    grdStavke.UpdateData()
                End If
            End If
            End Using
        Catch ex As Exception
            MessageBox.Show(Mod_Main.GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
#End Region

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try

            Dim report As New Microsoft.Reporting.WinForms.LocalReport()
            Dim frmRep As New frm_Report()
            ' The report is printed only when the frm_Report helper returns True after filling it
            ' from m_Nalog.
            If frmRep.SER_ISPIS_OptometrijskiNalog(report, m_Nalog) Then
                Dim printObj As New BASE_PrintReport()
                printObj.PrintReport(report, 1, "", "")

                ' A new BackgroundWorker is created on every print, so a previous run that is
                ' still busy does not make RunWorkerAsync throw.
                bwFileSave = New BackgroundWorker
                bwFileSave.RunWorkerAsync()
            End If
            ' frm_Report is never shown here; it only fills the report and is disposed afterwards.
            frmRep.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub ntnListNalazi_Click(sender As Object, e As EventArgs) Handles btnListNalazi.Click

        Try

            ' The filter is tied to the order's contact by its ID and name before the lookup form
            ' runs.
            Dim m_Filter As New BASE_FILTER()
            m_Filter.ContactID = m_Nalog.CONTACT_ID
            m_Filter.ContactName = m_Nalog.CONTACT_NAME
            m_Filter.INDEX = 2
            m_Filter.TIP_ID = 6

            Dim frm As frm_BASE_DB_Get = New frm_BASE_DB_Get
            ' When isOK is set, ResObj is treated as a DataTable and shown in a read-only grid
            ' form; otherwise the worker's error text is shown.
            frm.SetAction(1000, m_Filter)
            frm.ShowDialog()
            If frm.isOK Then
                Dim dt As DataTable = frm.ResObj
                Dim frm_res As New frm_ITEM_GRID(38, dt, True, False, Nothing, True, False, False, False)
                frm_res.ShowDialog()
                frm_res.Dispose()
            Else
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub lblRezervacija_Click(sender As Object, e As EventArgs) Handles lblRezervacija.Click
        Try

            ' A REZERVACIJA_ID of 0 makes the click do nothing.
            If m_Nalog.REZERVACIJA_ID = 0 Then
                Exit Sub
            End If

            ShowRezervationeDetail(m_Nalog.REZERVACIJA_ID)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
