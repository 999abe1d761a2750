' Handles a set of point-of-sale toolbar actions and background workers on the sales form. These
' cover whole-bill discounting, switching and saving the print format, opening dialogs for
' services, articles, daily cash reports, seller orders and margins, parking and restoring the
' current item list, and polling for unsigned bills. The discount handlers write RABAT and
' MPC_RABAT into the grdStavke rows and depend on the form's dTotal and dPopust. Other handlers
' pass m_Bill and m_dtDataSource to dialogs and call Recalculate_Bill afterwards. TimerUnsigned
' starts bwUnsigned: its DoWork stores a count in m_UnFiscalCount, and its ProgressChanged shows
' that count on lblUnfiscal on the UI thread.
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language
Imports DRATATO.mod_Licenca
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v2
Partial Class frm_POS
    Inherits System.Windows.Forms.Form
    Public Delegate Sub LogoffEventHandler()

    ''' <summary>
    ''' Applies one discount to every item row, in the mode set by FIN_MP_POPUST_INDEX: 0 takes a
    ''' percentage, 1 takes a discount amount, and 2 takes the wanted bill total. Any other value
    ''' does nothing, and exceptions are shown to the user.
    ''' </summary>
    Private Sub UltraButton1_Click_1(sender As Object, e As EventArgs) Handles btnDiscount.Click
        Try

            If G_Postavke_DB.FIN_MP_POPUST_INDEX = 0 Then
                ' In mode 0 the entered value is written unchanged as the RABAT percentage of each
                ' row, so entering 15 gives every row 15.
                Dim frm As New frm_HELP_NUMERIC_orig("Unesite % iznosa željenog popusta za sve stavke!", 0, True, 2, False)
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    For j = 0 To grdStavke.Rows.Count - 1
                        If grdStavke.Rows.Count > j Then
                            grdStavke.Rows(j).Cells("RABAT").Value = frm.CHOSED_VALUE
                        End If
                    Next
                End If
                frm.Dispose()

            ElseIf G_Postavke_DB.FIN_MP_POPUST_INDEX = 1 Then
                Dim frm As New frm_HELP_NUMERIC_orig("Unesite iznos željenog popusta ( " & G_Postavke_DB.BASE_VALUTA_ISO & " )!", dPopust, True, 2, False)
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' The entered amount becomes a percentage of the undiscounted total dTotal +
                    ' dPopust. For example, dTotal 90, dPopust 10 and an entered 20 give 20 / 100
                    ' * 100 = 20 percent on every row.
                    Dim rab1 As Double = ((frm.CHOSED_VALUE) / (dTotal + dPopust)) * 100
                    rab1 = Math.Round(rab1, 2)
                    For j = 0 To grdStavke.Rows.Count - 1
                        If grdStavke.Rows.Count > j Then
                            grdStavke.Rows(j).Cells("RABAT").Value = rab1
                        End If
                    Next

                    ' The gap between the entered amount and dPopust, as it stood when the dialog
                    ' opened, is subtracted from MPC_RABAT of only the first row that has quantity
                    ' 1 and whose new price stays below MPC. In the example, 20 - 10 = 10 comes
                    ' off that one row. If no row qualifies, nothing is adjusted.
                    Dim dvar As Double = Math.Round(frm.CHOSED_VALUE - dPopust, 2)
                    If dvar <> 0 Then

                        For j = 0 To grdStavke.Rows.Count - 1

                            If grdStavke.Rows(j).Cells("QUANTITY").Value = 1 And ((grdStavke.Rows(j).Cells("MPC_RABAT").Value - dvar) < grdStavke.Rows(j).Cells("MPC").Value) Then
                                grdStavke.Rows(j).Cells("MPC_RABAT").Value -= dvar
                                Exit For
                            End If
                        Next
                    End If

                End If
                frm.Dispose()
            ElseIf G_Postavke_DB.FIN_MP_POPUST_INDEX = 2 Then
                Dim frm As New frm_HELP_NUMERIC_orig("Unesite željeni iznos računa ( " & G_Postavke_DB.BASE_VALUTA_ISO & " )!", dTotal, True, 2, False)
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Mode 2 turns the wanted total into a percentage of the undiscounted total:
                    ' dPopust 10, dTotal 90 and a wanted 80 give (1 - 80 / 100) * 100 = 20
                    ' percent.
                    Dim rab1 As Double = (1 - ((frm.CHOSED_VALUE) / (dPopust + dTotal))) * 100
                    rab1 = Math.Round(rab1, 2)
                    Dim otp As Double
                    Dim Kolicina As Double

                    For j = 0 To grdStavke.Rows.Count - 1
                        If grdStavke.Rows.Count > j Then
                            grdStavke.Rows(j).Cells("RABAT").Value = rab1
                        End If
                    Next


                    ' otp is the gap between the wanted total and dTotal. A negative gap lowers a
                    ' row's MPC_RABAT and a positive one raises it, spread per unit by dividing by
                    ' the row quantity. A row with quantity 0 passes the price test but is left
                    ' unchanged.
                    otp = Math.Round(frm.CHOSED_VALUE - dTotal, 2)
                    If otp <> 0 Then

                        For j = 0 To grdStavke.Rows.Count - 1
                            Kolicina = (grdStavke.Rows(j).Cells("QUANTITY").Value())
                            ' A row is only adjusted when its adjusted price stays below MPC.
                            If (grdStavke.Rows(j).Cells("MPC_RABAT").Value + otp) < grdStavke.Rows(j).Cells("MPC").Value Then
                                If Kolicina <> 0 Then
                                    grdStavke.Rows(j).Cells("MPC_RABAT").Value += Math.Round(otp / Kolicina, 2)
                                End If
                                ' otp is recomputed from CHOSED_VALUE and dTotal rather than
                                ' reduced by the amount just applied. The loop therefore ends
                                ' early only when that difference rounds to zero; otherwise it
                                ' goes on through every row.
                                otp = Math.Round(frm.CHOSED_VALUE - dTotal, 2)
                                If otp = 0 Then
                                    Exit For
                                End If

                            End If
                        Next
                    End If

                End If
                frm.Dispose()
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnUsluge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUsluge.Click
        Try
            OpenArticalList(False, 3, "", 2) ' 2 usluge

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            ' Switches between index 0 and 1 and sets the caption paired with each. Any other
            ' index is left as it is, but the configuration is still serialized to disk on every
            ' click.
            If varConfig_FISKALIZACIJA.MP_ISPIS_INDEX = 0 Then
                varConfig_FISKALIZACIJA.MP_ISPIS_INDEX = 1
                btnPrint.Text = "POS"
            ElseIf varConfig_FISKALIZACIJA.MP_ISPIS_INDEX = 1 Then
                varConfig_FISKALIZACIJA.MP_ISPIS_INDEX = 0
                btnPrint.Text = "A4"
            End If
            modFile_SaveObject_Serialized(varConfig_FISKALIZACIJA, G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_Fiskalizacija)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPP_Click(sender As Object, e As EventArgs) Handles btnPP.Click
        Try
            ' The dialog reads the current item table through m_Bill.dtImput, so that reference is
            ' refreshed before it opens. Recalculate_Bill runs after the dialog closes, so changes
            ' it made to m_Bill reach the totals.
            m_Bill.dtImput = m_dtDataSource
            Dim m_Form As New frm_FIN_PP_BILL(m_Bill, 1)
            m_Form.ShowDialog()
            m_Form.Dispose()
            Recalculate_Bill()
            ' The presence test looks at the label text, not DESCRIPTION. The note is appended
            ' while PP_IZNOS is positive and it is not already shown, and it is removed from
            ' DESCRIPTION and the label once PP_IZNOS is zero or below. Trim drops the newline
            ' left at either end.
            If lbl_napomena.Text.IndexOf(G_PP_Description) = -1 And m_Bill.PP_IZNOS > 0 Then
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION & ControlChars.NewLine & G_PP_Description
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Trim
                lbl_napomena.Text = m_Bill.DESCRIPTION
            ElseIf m_Bill.PP_IZNOS <= 0 Then
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Replace(G_PP_Description, "")
                m_Bill.DESCRIPTION = m_Bill.DESCRIPTION.Trim
                lbl_napomena.Text = m_Bill.DESCRIPTION
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnBlagajna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBlagajna.Click
        Try
            Dim m_FILTER As New BASE_FILTER
            m_FILTER.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            m_FILTER.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            m_FILTER.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
            m_FILTER.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA
            ' Hours before FIN_SATI_RADA_U_SLIJEDECEM_DANU still count as the previous business
            ' day. With a setting of 3, opening the report at 01:30 shows yesterday's full day,
            ' and at 03:00 it shows today's.
            If Hour(Now) < G_Postavke_DB.FIN_SATI_RADA_U_SLIJEDECEM_DANU Then
                m_FILTER.DateFrom = DateToMinHour(Now.AddDays(-1))
                m_FILTER.DateTo = DateToMaxHour(Now.AddDays(-1))
            Else
                m_FILTER.DateFrom = DateToMinHour(Now)
                m_FILTER.DateTo = DateToMaxHour(Now)
            End If

            Dim m_FIN_MP_DNEVNI_BLAG_IZVJESTAJ As New frm_MP_DNEVNI_BLAG_IZVJESTAJ_ORIG(m_FILTER, False)
            m_FIN_MP_DNEVNI_BLAG_IZVJESTAJ.ShowDialog()
            m_FIN_MP_DNEVNI_BLAG_IZVJESTAJ.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub bwFileSave_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwFileSave.DoWork
        Try
            ' DoWork runs off the UI thread, so the date prompt and the report are shown through
            ' Invoke on the form's thread. The worker stays blocked until both dialogs close.
            Me.Invoke(New MethodInvoker(Sub()
            Dim frm As New frm_HELP_Date_ENTER("Unesite datum za koji želite kreirati dnevni blagajnički izvještaj", Now)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim m_FILTER As New BASE_FILTER
                m_FILTER.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
                m_FILTER.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
                m_FILTER.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
                m_FILTER.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA
                m_FILTER.DateFrom = DateToMinHour(frm.CHOSED_VALUE)
                m_FILTER.DateTo = DateToMaxHour(frm.CHOSED_VALUE)
                Dim m_FIN_MP_DNEVNI_BLAG_IZVJESTAJ As New frm_MP_DNEVNI_BLAG_IZVJESTAJ_ORIG(m_FILTER, False)
                m_FIN_MP_DNEVNI_BLAG_IZVJESTAJ.ShowDialog()
                m_FIN_MP_DNEVNI_BLAG_IZVJESTAJ.Dispose()
            End If
                                        End Sub))

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub bwUnsigned_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwUnsigned.DoWork
        Try

            Dim FIN_DAL As DAL_DB_FINANCE = New DAL_DB_FINANCE(G_ConString)
            ' When AUTO_UNFISCAL_CHECK is off, nothing is counted or reported, so lblUnfiscal
            ' keeps its last text.
            If varConfig_FISKALIZACIJA.AUTO_UNFISCAL_CHECK = True Then
                Try
                    If FIN_DAL.Connection.ConnectionString <> G_ConString Then
                        FIN_DAL = New DAL_DB_FINANCE(G_ConString)
                    End If
                    Dim m_FILTER As New BASE_FILTER
                    m_FILTER.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
                    m_FILTER.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
                    m_FILTER.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
                    m_FILTER.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA
                    ' The count is limited to the configured business premises and payment device.
                    ' It is stored in a form field, and ReportProgress hands the display to
                    ' ProgressChanged, which runs on the UI thread.
                    Dim count1 As Integer = FIN_DAL.FIN_BILLS_GetUnsignedBillsCount(m_FILTER)
                    m_UnFiscalCount = count1
                    bwUnsigned.ReportProgress(0)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bwUnsigned_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bwUnsigned.ProgressChanged
        Try
            ' A value of -1 shows a dash instead of a number. Any positive count turns the label
            ' red; zero or -1 turns it khaki.
            If m_UnFiscalCount = -1 Then
                lblUnfiscal.Text = frmMAIN_UNFISKAL_COUNT & " -"
            Else
                lblUnfiscal.Text = frmMAIN_UNFISKAL_COUNT & m_UnFiscalCount.ToString
            End If
            If m_UnFiscalCount > 0 Then
                lblUnfiscal.ForeColor = Color.Red
            Else
                lblUnfiscal.ForeColor = Color.Khaki
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnSaveStavke_Click(sender As Object, e As EventArgs) Handles btnSaveStavke.Click
        TempSaveProcedure()
    End Sub
    Public Sub TempSaveProcedure()
        Try
            ' Each call flips between parking and restoring. When m_SAVE_ACTIVE turns False, the
            ' current items are copied aside and the bill is cleared. When it turns True, the bill
            ' is cleared and the parked copy becomes the data source.
            m_SAVE_ACTIVE = Not m_SAVE_ACTIVE
            If m_SAVE_ACTIVE = False Then
                btnSaveStavke.Appearance.Image = My.Resources.btn_SAVED_ITEMS_IMPORT_2
                ' Copy takes both structure and rows, so later edits to the bill leave the parked
                ' set unchanged.
                m_dtSTAVKE_SAVED = m_dtDataSource.Copy
                ClearData()
            Else
                btnSaveStavke.Appearance.Image = My.Resources.btn_SAVE_ITEMS
                ClearData()
                ' The restored table is assigned after ClearData, so the parked rows are what end
                ' up bound to the grid.
                m_dtDataSource = m_dtSTAVKE_SAVED.Copy
                grdStavke.Rows.AddRowModifiedByUser = True
                Dim m_Dv As New DataView(m_dtDataSource)
                ' Rows flagged DELETED stay in the table but are hidden from the grid.
                m_Dv.RowFilter = "DELETED=FALSE"
                grdStavke.DataSource = m_Dv
                ' Totals, focus and add-row edit mode are set up again for the restored rows.
                Recalculate_Bill()
                grdStavke.Focus()
                EnterEditModeOnAddRow()

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSO_List_Click(sender As Object, e As EventArgs) Handles btnSO_List.Click
        Try
            ' Access is refused only when both the sales licence and the seller-orders setting are
            ' absent. After that, the user's seller-order administration right is checked
            ' separately.
            If G_LicenceStruct.IS_Prodaja_Registered = False And G_Postavke_DB.FIN_HAVE_SELLER_ORDERS = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return ' Nelicencirani modul
            End If
            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_SO = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            ' The list is filtered to the logged-in user, with INDEX and YEAR both set to 0.
            Dim m_BASE_FILTER As New BASE_FILTER
            m_BASE_FILTER.KorisnikID = G_Korisnik_Logged.ID
            m_BASE_FILTER.Korisnik = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME
            m_BASE_FILTER.INDEX = 0
            m_BASE_FILTER.YEAR = 0
            Dim frmSellerOrderList As New frm_FIN_SellerOrderList_Administration(m_BASE_FILTER, False)
            frmSellerOrderList.WindowState = FormWindowState.Maximized
            frmSellerOrderList.ShowDialog()
            frmSellerOrderList.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnArtikli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArtikli.Click
        Try
            OpenArticalList(False, 3, "", 4) ' 4 proizvodi i Usluge
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    Private Sub btnRUC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRUC.Click
        Try
            If G_Korisnik_Logged.CanViewNabavnaCijena = False Then
                MessageBox.Show("Nedostupna opcija!", SetControlStatic("Info", "BASE_INFO", False), MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Return
            End If
            Dim bEDIT As Boolean
            ' The margin view opens editable exactly when the item grid still allows adding rows.
            If grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No Then
                bEDIT = False
            Else
                bEDIT = True
            End If
            ' The bill is stamped with the current time, and its warehouse is taken from the
            ' configured retail warehouse before the dialog reads it.
            m_Bill.DATE_DOCUMENT = Now
            m_Bill.dtImput = m_dtDataSource
            If m_Bill.DATE_DOCUMENT.Equals(Date.MinValue) Then
                m_Bill.DATE_DOCUMENT = Now
            End If
            m_Bill.SKLADISTE_ID = varConfig_FISKALIZACIJA.SKLADISTE_MP_ID
            m_Bill.SKLADISTE = GetSkladisteName_BySklad_ID(varConfig_FISKALIZACIJA.SKLADISTE_MP_ID)
            Dim m_Frm As New frm_FIN_RUC(m_Bill, bEDIT, False, False)
            m_Frm.ShowDialog()
            m_Frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub TimerUnsigned_Tick(sender As Object, e As EventArgs) Handles TimerUnsigned.Tick
        Try
            ' Because bwUnsigned is wired through Handles clauses, assigning a new
            ' BackgroundWorker moves the DoWork and ProgressChanged handlers to the new object. A
            ' worker that is still busy keeps running, but its progress no longer reaches
            ' ProgressChanged, and a fresh worker starts on each tick.
            If bwUnsigned.IsBusy = True Then
                bwUnsigned = Nothing

            End If
            bwUnsigned = New BackgroundWorker
            ' A new BackgroundWorker starts with progress reporting off, and ReportProgress in
            ' DoWork would throw without it, so it is enabled before the worker starts.
            bwUnsigned.WorkerReportsProgress = True
            bwUnsigned.RunWorkerAsync(Nothing)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_ControlAdded(sender As Object, e As ControlEventArgs) Handles grdStavke.ControlAdded
    End Sub

    Private Sub m_FRM_LIST_ARTICALS_Closed(sender As Object, e As EventArgs) Handles m_FRM_LIST_ARTICALS.Closed

    End Sub

    Private Sub m_FRM_LIST_ARTICALS_Click(sender As Object, e As EventArgs) Handles m_FRM_LIST_ARTICALS.Click

    End Sub

    Private Sub grdStavke_AfterExitEditMode(sender As Object, e As EventArgs) Handles grdStavke.AfterExitEditMode

    End Sub
End Class
