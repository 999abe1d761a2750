' Runs the touch till's item grid and two background workers. The vertical list buttons call the
' Option_ActiveStavka helpers, which act on grdStavke's active row, and an Enter press in
' txtSearch becomes an article lookup followed by AddArticle. bwFileSave marshals back to the form
' thread to ask for a date and open the daily cash report for that day. bwUnsigned polls the
' unsigned-bill count and passes it through m_UnFiscalCount to its ProgressChanged handler, which
' repaints lblUnfiscal. TempSaveProcedure parks the current items in m_dtSTAVKE_SAVED and restores
' them on the next call; the other handlers open dialogs or edit grid cells through touch
' keyboards.
Imports DRATATO.BASE_LANGUAGE
Imports System.ComponentModel
Imports System.IO
Imports DRATATO.mod_Global
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_POS_TOUCH
    Inherits System.Windows.Forms.Form

#Region "DECLARE"

#End Region

    Public Delegate Sub LogoffEventHandler()

#Region "BACH START FILE SAVE"
    ''' <summary>
    ''' Worker body whose whole job runs inside Me.Invoke, so the worker thread blocks until both
    ''' dialogs close and only then completes. Exit Sub inside the lambda leaves only the lambda. A
    ''' cancelled date dialog therefore skips the report and the worker still ends normally.
    ''' </summary>
    Private Sub bwFileSave_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwFileSave.DoWork

        Try
            ' The dialogs are shown on the form's thread, as the till's own modal dialogs; the worker
            ' waits until they are closed.
            Me.Invoke(New MethodInvoker(Sub()
            Dim date_form As New frm_HELP_Date_ENTER("Unesite datum za koji želite kreirati dnevni blagajnički izvještaj", Now)
            If date_form.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                date_form.Dispose()
                Exit Sub
            Else
            End If

            ' The filter names the current business space and payment device from the global till
            ' settings. DateToMinHour and DateToMaxHour stretch the one chosen date into a from/to
            ' range covering that whole day.
            Dim bf As New BASE_FILTER
            bf.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            bf.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            bf.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
            bf.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA
            bf.DateFrom = DateToMinHour(date_form.CHOSED_VALUE)
            bf.DateTo = DateToMaxHour(date_form.CHOSED_VALUE)
            date_form.Dispose()

            Dim frm As New frm_MP_DNEVNI_BLAG_IZVJESTAJ_ORIG(bf, False)
            frm.ShowDialog()
            frm.Dispose()
                                        End Sub))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
#End Region

#Region "UNSIGNED BILL BACHGROUND"
    ''' <summary>
    ''' Endless polling loop that is meant to live as long as the form. The fiscal setting is read
    ''' again on each pass, so switching AUTO_UNFISCAL_CHECK on or off takes effect at the next
    ''' wake-up without restarting the worker. An exception escaping the inner Try reaches the empty
    ''' outer catch and ends the loop silently.
    ''' </summary>
    Private Sub bwUnsigned_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwUnsigned.DoWork
        Try
            Dim DalCheck As New DAL_DB_FINANCE(G_ConString)
            While (True)
                If (varConfig_FISKALIZACIJA.AUTO_UNFISCAL_CHECK) Then
                    Try
                        ' The DAL is rebuilt only when the global connection string has changed
                        ' since it was created, so a database switch is picked up without making a
                        ' new connection object on every pass.
                        If DalCheck.Connection.ConnectionString <> G_ConString Then
                            DalCheck = New DAL_DB_FINANCE(G_ConString)
                        End If
                        Dim BF As New BASE_FILTER
                        BF.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
                        BF.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
                        BF.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
                        BF.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA
                        ' The count is stored in a field rather than passed through
                        ' ReportProgress. The ProgressChanged handler reads m_UnFiscalCount on the
                        ' UI thread after ReportProgress(0) raises it there.
                        m_UnFiscalCount = DalCheck.FIN_BILLS_GetUnsignedBillsCount(BF)
                        bwUnsigned.ReportProgress(0)
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                End If
                ' 600000 ms is ten minutes between checks. The sleep also runs when the check is
                ' disabled, so the setting is re-read every ten minutes.
                System.Threading.Thread.Sleep(600000)
            End While
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btn_list_vertical_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_list_vertical_2.Click
        Option_ActiveStavkaDiscount()
    End Sub

    Private Sub btn_list_vertical_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_list_vertical_1.Click
        Option_ActiveStavkaDelete()
    End Sub

    Private Sub btn_list_vertical_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_list_vertical_5.Click
        Option_ActiveStavkaDown()
    End Sub

    ''' <summary>
    ''' Marks the row as deleted instead of removing it, so the row stays in m_dtDataSource. When
    ''' the grid is bound through the DELETED=FALSE view set up in TempSaveProcedure, the flagged
    ''' row drops out of sight. Recalculate_Bill then updates the totals.
    ''' </summary>
    Public Sub Option_ActiveStavkaDelete()
        Try
            If grdStavke.ActiveRow Is Nothing Then
                Exit Sub
            End If
            grdStavke.ActiveRow.Cells("DELETED").Value = True
            Recalculate_Bill()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens the numeric touch keyboard preloaded with the row's current RABAT. The cell is written
    ''' only on OK, so a cancelled dialog leaves the discount unchanged. Any failure, for example a
    ''' non-numeric cell value, is swallowed by the empty catch.
    ''' </summary>
    Public Sub Option_ActiveStavkaDiscount()
        Try
            If grdStavke.ActiveRow Is Nothing Then
                Exit Sub
            End If
            Dim OLD_VALUE As Double = grdStavke.ActiveRow.Cells("RABAT").Value
            Dim dialog As New frm_Insert_Touch_keyboard_number
            dialog.SetData(OLD_VALUE, "Popust", False, False)
            If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                grdStavke.ActiveRow.Cells("RABAT").Value = dialog.keyboard_Value
            End If
            dialog.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same flow as the discount editor but for QUANTITY, with the third SetData argument set to
    ''' True instead of False.
    ''' </summary>
    Public Sub Option_ActiveStavkaKolicina()
        Try
            If grdStavke.ActiveRow Is Nothing Then
                Exit Sub
            End If
            Dim OLD_VALUE As Double = grdStavke.ActiveRow.Cells("QUANTITY").Value
            Dim dialog As New frm_Insert_Touch_keyboard_number
            dialog.SetData(OLD_VALUE, "Količina", True, False)
            If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                grdStavke.ActiveRow.Cells("QUANTITY").Value = dialog.keyboard_Value
            End If
            dialog.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Moves the grid's active row up by one. With no active row it does nothing, so the button has
    ''' no effect on an empty bill.
    ''' </summary>
    Public Sub Option_ActiveStavkaUp()
        Try
            If grdStavke.ActiveRow Is Nothing Then
                Exit Sub
            End If
            grdStavke.PerformAction(UltraGridAction.PrevRow)
        Catch ex As Exception

        End Try
    End Sub
    Public Sub Option_ActiveStavkaDown()
        Try
            If grdStavke.ActiveRow Is Nothing Then
                Exit Sub
            End If

            grdStavke.PerformAction(UltraGridAction.NextRow)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btn_list_vertical_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_list_vertical_4.Click
        Option_ActiveStavkaUp()
    End Sub

    Private Sub btn_list_vertical_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_list_vertical_3.Click
        Option_ActiveStavkaKolicina()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after each poll. A count of -1 shows the label prefix followed by " -"
    ''' in place of a number. The colour depends only on the sign: for example, 3 shows the prefix
    ''' plus "3" in red, while 0 or -1 shows in khaki.
    ''' </summary>
    Private Sub bwUnsigned_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwUnsigned.ProgressChanged
        Try
            If m_UnFiscalCount = -1 Then
                lblUnfiscal.Text = frmMAIN_UNFISKAL_COUNT + " -"
            Else
                lblUnfiscal.Text = frmMAIN_UNFISKAL_COUNT + m_UnFiscalCount.ToString
            End If
            If m_UnFiscalCount > 0 Then
                lblUnfiscal.ForeColor = Color.Red
            Else
                lblUnfiscal.ForeColor = Color.Khaki
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Only Enter is handled, so a typed or scanned code is looked up once it is complete. The box
    ''' is cleared at the end, but not when the quantity dialog is cancelled or an exception is
    ''' swallowed, so the code stays there for another try.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                Dim bar As String = txtSearch.Text.Trim
                If bar = "" Then
                    Exit Sub
                End If

                ' The quantity starts at 1 and is handed to GetArtical with the code. It becomes
                ' the preset in the quantity dialog, or the amount added directly when the article
                ' does not ask for a quantity.
                Dim tempQUANTITY As Double = 1
                Dim artical = GetArtical(0, "", bar, 0, False, tempQUANTITY)
                If Not IsNothing(artical) Then
                    If artical.ART_ASK_QUANTITY Then
                        Dim Decimals As Integer = 2
                        Dim useScalePort As Boolean = False
                        ' The dialog allows three decimals when the database setting asks for
                        ' three decimal places, and otherwise two. The scale port is offered only
                        ' when both a scale type and a COM port number are configured as non-zero.
                        If G_Postavke_DB.FIN_COUNT_THREE_DEC_PLACES = True Then Decimals = 3
                        If G_Postavke_LOCAL.PERIFERIJA_VAGA_TYPE <> 0 And G_Postavke_LOCAL.PERIFERIJA_VAGA_COM_PORT_NUM <> 0 Then useScalePort = True
                        Dim dialog As New frm_HELP_NUMERIC_orig("Unesite željenu količinu!", tempQUANTITY, True, Decimals, useScalePort)
                        If dialog.ShowDialog <> Windows.Forms.DialogResult.OK Then
                            dialog.Dispose()
                            Exit Sub
                        End If
                        tempQUANTITY = dialog.CHOSED_VALUE
                        AddArticle(artical.ArticleID, tempQUANTITY, False, -1)
                        dialog.Dispose()
                    Else
                        AddArticle(artical.ArticleID, tempQUANTITY, False, -1)
                    End If
                Else
                    ' When no article matches, the grid goes into edit mode and the article list
                    ' opens, filtered by the entered code.
                    grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                    OpenArticalList(True, 3, bar, 4)
                End If
                txtSearch.Text = ""
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub btnSaveStavke_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveStavke.Click
        TempSaveProcedure()
    End Sub

    Private Sub btnGridSettings_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGridSettings.Click
        Try
            Dim dialog As New frm_GRID_SETTINGS(True)
            If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                SetDataGridAppearence()
            End If
            dialog.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles between parking and restoring the bill. When the flag turns off, the live table is
    ''' copied into m_dtSTAVKE_SAVED, the bill is cleared and the button shows the import icon. When
    ''' it turns on, the saved copy becomes the live table again. Because both directions use Copy,
    ''' later edits to the live bill never change the parked snapshot.
    ''' </summary>
    Public Sub TempSaveProcedure()
        Try
            m_SAVE_ACTIVE = Not m_SAVE_ACTIVE
            If Not m_SAVE_ACTIVE Then
                btnSaveStavke.Appearance.Image = My.Resources.btn_SAVED_ITEMS_IMPORT_2
                m_dtSTAVKE_SAVED = m_dtDataSource.Copy
                ClearData()
            Else
                btnSaveStavke.Appearance.Image = My.Resources.btn_SAVE_ITEMS
                ' ClearData runs before the snapshot is assigned, so the restored table is the one
                ' that stays bound. The grid is then rebound through a view that hides DELETED
                ' rows, and the totals, focus and add-row edit mode are reset as for a fresh bill.
                ClearData()
                m_dtDataSource = m_dtSTAVKE_SAVED.Copy
                grdStavke.Rows.AddRowModifiedByUser = True
                Dim dv As New DataView(m_dtDataSource)
                dv.RowFilter = "DELETED=FALSE"
                grdStavke.DataSource = dv
                Recalculate_Bill()
                grdStavke.Focus()
                EnterEditModeOnAddRow()
            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Unavailable unless FIN_HAVE_NAPOJNICE is enabled. The filter covers the current business
    ''' space from the start of yesterday to the end of today, which is two calendar days.
    ''' frm_BASE_DB_Get runs the fetch, and its result is shown only when isOK is set; otherwise its
    ''' stored error text is shown.
    ''' </summary>
    Private Sub btnNapojnice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNapojnice.Click
        Try
            If G_Postavke_DB.FIN_HAVE_NAPOJNICE = False Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim b As New BASE_FILTER
            b.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            b.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            b.DateFrom = DateToMinHour(Now.AddDays(-1))
            b.DateTo = DateToMaxHour(Now)
            Dim frm As New frm_BASE_DB_Get()
            frm.SetAction(am_FIN_StavkeNapojnice_GET, b)
            frm.ShowDialog()
            If frm.isOK Then
                Dim ib As New frm_ITEM_GRID(isb_DETAIL_INFO, frm.ResObj, True)
                ib.ShowDialog()
                ib.Dispose()
            Else
                MessageBox.Show(frm.m_bw_ErrMess, MSG_CAP_ERROR, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnArtikli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_H1_Artikli.Click
        Try
            OpenArticalList(False, 3, "", 4)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns early only when the user may not view purchase prices and ALERT_MIN_KOLICINA is also
    ''' off, so either permission is enough to open frm_FIN_RUC.
    ''' </summary>
    Private Sub btnRUC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRUC.Click
        Try
            If Not G_Korisnik_Logged.CanViewNabavnaCijena() And Not G_Postavke_LOCAL.ALERT_MIN_KOLICINA Then
                Exit Sub
            End If
            Dim TempIsEditEnable As Boolean
            ' The dialog's edit mode follows the grid: editing is allowed whenever the grid still
            ' accepts new rows.
            If grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No Then
                TempIsEditEnable = False
            Else
                TempIsEditEnable = True
            End If
            m_Bill.DATE_DOCUMENT = Now
            ' m_Bill receives the live item table and the till's retail warehouse from the fiscal
            ' settings, so the dialog works on the current bill.
            m_Bill.dtImput = m_dtDataSource
            If m_Bill.DATE_DOCUMENT.Equals(DateTime.MinValue) Then m_Bill.DATE_DOCUMENT = Now
            m_Bill.SKLADISTE_ID = varConfig_FISKALIZACIJA.SKLADISTE_MP_ID
            m_Bill.SKLADISTE = GetSkladisteName_BySklad_ID(varConfig_FISKALIZACIJA.SKLADISTE_MP_ID)

            Dim dialog As New frm_FIN_RUC(m_Bill, TempIsEditEnable, False, False)
            dialog.ShowDialog()
            dialog.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Activating certain cells opens a touch keyboard in place of normal cell editing. MPC can be
    ''' edited this way only when the local setting allows it and the row is flagged IS_USLUGA.
    ''' MPC_RABAT can be edited only when manual discount change is enabled. OPIS always opens the
    ''' full keyboard, with 500 passed together with the prompt. If a row is active but no cell is,
    ''' reading the column raises and the empty catch ends the handler.
    ''' </summary>
    Private Sub grdStavke_AfterCellActivate(sender As Object, e As EventArgs) Handles grdStavke.AfterCellActivate
        Try
            If grdStavke.ActiveRow Is Nothing Then
                Exit Sub
            End If
            If grdStavke.ActiveCell.Column.Key = "MPC" Then
                If G_Postavke_LOCAL.MP_MPC_CHANGE_FOR_USLUGA Then
                    Dim is_USLUGA As Boolean = GetValue(grdStavke.ActiveRow, "IS_USLUGA")
                    Dim mpc As Double = GetValue(grdStavke.ActiveRow, "MPC")
                    If is_USLUGA Then
                        Dim dialog As New frm_Insert_Touch_keyboard_number
                        dialog.SetData(mpc, "MPC", False, False)
                        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                            grdStavke.ActiveRow.Cells("MPC").Value = dialog.keyboard_Value
                        End If
                        dialog.Dispose()
                    End If
                End If
            ElseIf grdStavke.ActiveCell.Column.Key = "MPC_RABAT" Then
                If varConfig_FISKALIZACIJA.MANUAL_RABAT_CHANGE Then
                    Dim old_value As Double = GetValue(grdStavke.ActiveRow, "MPC_RABAT")
                    Dim dialog As New frm_Insert_Touch_keyboard_number
                    dialog.SetData(old_value, "MPC - rabat", False, False)
                    If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                        grdStavke.ActiveRow.Cells("MPC_RABAT").Value = dialog.keyboard_Value
                    End If
                    dialog.Dispose()
                End If
            ElseIf grdStavke.ActiveCell.Column.Key = "OPIS" Then
                Dim opis As String = GetValue(grdStavke.ActiveRow, "OPIS")
                Dim dialog As New frm_Insert_Touch_keyboard_full
                dialog.SetData(opis, 500, "Unesite opis artikla")
                If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    grdStavke.ActiveRow.Cells("OPIS").Value = dialog.keyboard_string
                End If
                dialog.Dispose()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each time the form is activated, focus returns to the search box, so the next typed code and
    ''' Enter go to the lookup in txtSearch_KeyDown.
    ''' </summary>
    Private Sub frm_POS_TOUCH_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        Me.ActiveControl = txtSearch

    End Sub
End Class
