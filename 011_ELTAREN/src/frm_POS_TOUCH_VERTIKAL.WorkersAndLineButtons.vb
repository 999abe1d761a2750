' Runs the touch till's background jobs and the actions tied to the bill grid grdStavke.
' bwUnsigned loops for the life of the worker: it writes the unsigned bill count into
' m_UnFiscalCount and signals ReportProgress, and bwUnsigned_ProgressChanged then draws that count
' on lblUnfiscal. bwFileSave hands its date dialog and daily report to the form thread. The
' vertical buttons, the search box and cell activation edit the active grid row through touch
' keypads. TempSaveProcedure swaps the items between m_dtDataSource and m_dtSTAVKE_SAVED, toggled
' by m_SAVE_ACTIVE.
Imports DRATATO
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_POS_TOUCH_VERTIKAL
    Inherits System.Windows.Forms.Form

    Public Delegate Sub LogoffEventHandler()


#Region "Declarations"


#End Region



#Region "Backgroud Events"

    ''' <summary>
    ''' An exception raised inside the delegate passed to Me.Invoke is rethrown at the Invoke call
    ''' on the worker thread, so it reaches this Catch rather than the form thread.
    ''' </summary>
    Private Sub bwFileSave_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwFileSave.DoWork
        Try
            ' The dialogs are shown on the form's thread, as the till's own modal dialogs; the worker
            ' waits until they are closed.
            Me.Invoke(New MethodInvoker(Sub()
            ' The date dialog opens with Now, so accepting it at once reports on the current day.
            Dim frm_HELP As New frm_HELP_Date_ENTER("Unesite datum za koji želite kreirati dnevni blagajnički izvještaj", Now)
            Dim BillFilter As BASE_FILTER
            If frm_HELP.ShowDialog = Windows.Forms.DialogResult.OK Then

                BillFilter = New BASE_FILTER
                BillFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
                BillFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
                BillFilter.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
                BillFilter.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA
                ' The filter spans the chosen date from DateToMinHour to DateToMaxHour, for this
                ' premises and this payment device only.
                BillFilter.DateFrom = DateToMinHour(frm_HELP.CHOSED_VALUE)
                BillFilter.DateTo = DateToMaxHour(frm_HELP.CHOSED_VALUE)

                Dim frm_FORM As New frm_MP_DNEVNI_BLAG_IZVJESTAJ_ORIG(BillFilter, False)
                frm_FORM.ShowDialog()
                frm_FORM.Dispose()

            End If
            ' The date dialog is disposed whether it was confirmed or cancelled.
            frm_HELP.Dispose()
                                        End Sub))

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

#End Region

#Region "Background Workers"

    ''' <summary>
    ''' The outer loop never ends by itself: only an exception that escapes the inner Try, such as
    ''' one from the first DAL constructor, leaves it, and the empty outer Catch then ends the
    ''' worker without any message.
    ''' </summary>
    Private Sub bwUnsigned_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwUnsigned.DoWork
        Try
            Dim DAL As New DAL_DB_FINANCE(G_ConString)

            Do While True
                Dim SleepTime As Integer = 600000
                ' sleep is default 10 minutes

                If varConfig_FISKALIZACIJA.AUTO_UNFISCAL_CHECK Then

                    Try

                        ' The DAL is rebuilt only when G_ConString no longer matches its
                        ' connection, so a changed global connection string is picked up on the
                        ' next pass without restarting the worker.
                        If DAL.Connection.ConnectionString <> G_ConString Then DAL = New DAL_DB_FINANCE(G_ConString)

                        Dim BillFilter As New BASE_FILTER
                        BillFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
                        BillFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
                        BillFilter.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
                        BillFilter.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA
                        ' m_UnFiscalCount is shared state: it is written here on the worker thread
                        ' and read by bwUnsigned_ProgressChanged on the form thread.
                        m_UnFiscalCount = DAL.FIN_BILLS_GetUnsignedBillsCount(BillFilter)

                        ' The percentage is unused; ReportProgress only makes the worker raise
                        ' ProgressChanged on the form thread so the label can be refreshed.
                        bwUnsigned.ReportProgress(0)

                    Catch ex As Exception
                        ' A failed pass leaves m_UnFiscalCount at its previous value and skips
                        ' ReportProgress, so the label keeps its last reading until a later pass
                        ' succeeds.
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                End If

                ' The sleep runs whether the check was disabled, failed or succeeded, so a change
                ' to AUTO_UNFISCAL_CHECK takes effect within 600000 ms, that is ten minutes.
                Threading.Thread.Sleep(SleepTime)
            Loop

        Catch ex As Exception


        End Try

    End Sub


    ''' <summary>
    ''' The five vertical buttons map as follows: 1 delete, 2 discount, 3 quantity, 4 up, 5 down;
    ''' each delegates to a public Option_ method.
    ''' </summary>
    Private Sub btn_list_vertical_2_Click(sender As System.Object, e As System.EventArgs) Handles btn_list_vertical_2.Click
        Option_ActiveStavkaDiscount()

    End Sub

    Private Sub btn_list_vertical_1_Click(sender As System.Object, e As System.EventArgs) Handles btn_list_vertical_1.Click
        Option_ActiveStavkaDelete()
    End Sub


    Private Sub btn_list_vertical_5_Click(sender As System.Object, e As System.EventArgs) Handles btn_list_vertical_5.Click
        Option_ActiveStavkaDown()
    End Sub

    Public Sub Option_ActiveStavkaDelete()
        Try

            ' The row is flagged through its DELETED cell rather than removed. Under the
            ' DELETED=FALSE view that TempSaveProcedure binds, the row drops out of the grid but
            ' stays in the underlying table.
            If grdStavke.ActiveRow Is Nothing Then Return
            grdStavke.ActiveRow.Cells("DELETED").Value = True

            Recalculate_Bill()

        Catch ex As Exception

        End Try
    End Sub
    Public Sub Option_ActiveStavkaDiscount()
        Try

            If grdStavke.ActiveRow Is Nothing Then Return
            ' A DBNull or non-numeric RABAT fails the conversion to Double, and the empty Catch
            ' then skips the keypad entirely.
            Dim ValueFor As Double = grdStavke.ActiveRow.Cells("RABAT").Value
            Dim numfrm As New frm_Insert_Touch_keyboard_number
            numfrm.SetData(ValueFor, "Popust", False, False)
            If numfrm.ShowDialog = DialogResult.OK Then
                grdStavke.ActiveRow.Cells("RABAT").Value = numfrm.keyboard_Value
            End If
            numfrm.Dispose()

        Catch ex As Exception

        End Try
    End Sub
    Public Sub Option_ActiveStavkaKolicina()
        Try

            If grdStavke.ActiveRow Is Nothing Then Return
            ' This follows the same keypad pattern as the discount, seeded with the current
            ' QUANTITY; cancelling leaves the cell unchanged.
            Dim ValueFor As Double = grdStavke.ActiveRow.Cells("QUANTITY").Value
            Dim numfrm As New frm_Insert_Touch_keyboard_number
            numfrm.SetData(ValueFor, "Količina", True, False)
            If numfrm.ShowDialog = DialogResult.OK Then
                grdStavke.ActiveRow.Cells("QUANTITY").Value = numfrm.keyboard_Value
            End If
            numfrm.Dispose()


        Catch ex As Exception

        End Try
    End Sub

    Public Sub Option_ActiveStavkaUp()
        Try

            If grdStavke.ActiveRow Is Nothing Then Return
            ' Up and down move the active cell by one tab stop, using PrevCellByTab and
            ' NextCellByTab, rather than jumping a whole row.
            grdStavke.PerformAction(UltraGridAction.PrevCellByTab)

        Catch ex As Exception

        End Try
    End Sub
    Public Sub Option_ActiveStavkaDown()
        Try

            If grdStavke.ActiveRow Is Nothing Then Return
            grdStavke.PerformAction(UltraGridAction.NextCellByTab)

        Catch ex As Exception

        End Try
    End Sub


    Private Sub btn_list_vertical_4_Click(sender As System.Object, e As System.EventArgs) Handles btn_list_vertical_4.Click
        Option_ActiveStavkaUp()
    End Sub

    Private Sub btn_list_vertical_3_Click(sender As System.Object, e As System.EventArgs) Handles btn_list_vertical_3.Click
        Option_ActiveStavkaKolicina()
    End Sub

    ''' <summary>
    ''' -1 is shown as a dash after frmMAIN_UNFISKAL_COUNT. The colour is red only for a positive
    ''' count. For example, a count of 3 gives the label text followed by "3" in red, while 0 or -1
    ''' gives khaki.
    ''' </summary>
    Private Sub bwUnsigned_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles bwUnsigned.ProgressChanged
        Try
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
#End Region


    'ARTIKAL - DOKUMENT
#Region "Artikal - Dokument"


    ''' <summary>
    ''' On Enter, blank input is ignored. A found article is added with quantity 1 unless it asks
    ''' for a quantity. An article that is not found opens the article list pre-filtered with the
    ''' typed text.
    ''' </summary>
    Private Sub txtSearch_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Try

                Dim TextLike As String
                TextLike = txtSearch.Text.Trim
                If TextLike = "" Then Exit Sub
                Dim tryART As FIN_Artical
                Dim Quantity As Double = 1
                tryART = GetArtical(0, "", TextLike, 0, False, Quantity)

                If tryART IsNot Nothing Then
                    If tryART.ART_ASK_QUANTITY Then
                        'Unos tastaturom - popup
                        Dim DecimalePlaces As Integer = 2
                        Dim HasScale As Boolean = False
                        ' The quantity keypad allows 3 decimals when FIN_COUNT_THREE_DEC_PLACES is
                        ' set and 2 otherwise. It enables the scale option only when both the
                        ' scale type and its COM port number are non-zero.
                        If G_Postavke_DB.FIN_COUNT_THREE_DEC_PLACES Then DecimalePlaces = 3
                        If G_Postavke_LOCAL.PERIFERIJA_VAGA_TYPE <> 0 And G_Postavke_LOCAL.PERIFERIJA_VAGA_COM_PORT_NUM <> 0 Then
                            HasScale = True
                        End If

                        Dim FormNumeric As New frm_HELP_NUMERIC_orig("Unesite željenu količinu!", Quantity, True, DecimalePlaces, HasScale)
                        If FormNumeric.ShowDialog = Windows.Forms.DialogResult.OK Then
                            Quantity = FormNumeric.CHOSED_VALUE
                            AddArticle(tryART.ArticleID, Quantity, False, -1)
                        Else
                            FormNumeric.Dispose()
                            ' Cancelling the quantity leaves before txtSearch is cleared, so the
                            ' typed text stays in the box.
                            Exit Sub
                        End If
                        FormNumeric.Dispose()
                    Else
                        AddArticle(tryART.ArticleID, Quantity, False, -1)
                    End If
                Else
                    ' Any active grid cell is deactivated before the article list opens.
                    grdStavke.PerformAction(UltraGridAction.DeactivateCell, False, False)
                    OpenArticalList(True, 3, TextLike, 4)
                End If

                txtSearch.Text = ""

            Catch ex As Exception

            End Try
        End If
    End Sub

#End Region


#Region "Cijena"


    Private Sub btnArtikli_Click(sender As System.Object, e As System.EventArgs) Handles btn_H1_Artikli.Click
        Try
            ' This opens the same article list as an unmatched search, but with no text filter.
            OpenArticalList(False, 3, "", 4)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub UltraTabControl_Artikli_SelectedTabChanged(sender As Object, e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles UltraTabControl_Artikli.SelectedTabChanged
        Try
            txtSearch.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnRUC_Click(sender As System.Object, e As System.EventArgs) Handles btnRUC.Click
        Try
            ' The function is available only if the user may view the purchase price or
            ' ALERT_MIN_KOLICINA is set; when neither is true it returns silently.
            If Not G_Korisnik_Logged.CanViewNabavnaCijena And Not G_Postavke_LOCAL.ALERT_MIN_KOLICINA Then Exit Sub

            Dim EDIT_MODE As Boolean
            ' The RUC form is opened in edit mode unless the grid currently forbids adding rows.
            If grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.No Then
                EDIT_MODE = False
            Else
                EDIT_MODE = True
            End If

            m_Bill.DATE_DOCUMENT = Now
            m_Bill.dtImput = m_dtDataSource

            If m_Bill.DATE_DOCUMENT.Equals(Date.MinValue) Then m_Bill.DATE_DOCUMENT = Now
            m_Bill.SKLADISTE_ID = varConfig_FISKALIZACIJA.SKLADISTE_MP_ID
            m_Bill.SKLADISTE = GetSkladisteName_BySklad_ID(varConfig_FISKALIZACIJA.SKLADISTE_MP_ID)

            Dim frmRUC As New frm_FIN_RUC(m_Bill, EDIT_MODE, False, False)
            frmRUC.ShowDialog()
            frmRUC.Dispose()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnNapojnice_Click(sender As System.Object, e As System.EventArgs) Handles btnNapojnice.Click

        Try

            ' The option is blocked with an information box when FIN_HAVE_NAPOJNICE is off.
            If Not G_Postavke_DB.FIN_HAVE_NAPOJNICE Then

                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub

            End If


            Dim BillFilter As New BASE_FILTER

            BillFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            BillFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora

            ' The filter covers the start of yesterday to the end of today for this premises, with
            ' no payment device set, unlike the other filters in this file.
            BillFilter.DateFrom = DateToMinHour(Now.AddDays(-1))
            BillFilter.DateTo = DateToMaxHour(Now)

            Dim frmBaseGet As New frm_BASE_DB_Get
            frmBaseGet.SetAction(773, BillFilter)
            frmBaseGet.ShowDialog()

            ' On failure the list is not shown; the loader's m_bw_ErrMess is displayed instead.
            If frmBaseGet.isOK Then
                Dim FORM_ITEM_ID As Integer = 53
                Dim frmList As New frm_ITEM_GRID(FORM_ITEM_ID, frmBaseGet.ResObj, True, False, Nothing, False, False, False, False)
                frmList.ShowDialog()
                frmList.Dispose()
            Else
                MessageBox.Show(frmBaseGet.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frmBaseGet.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSaveStavke_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveStavke.Click
        TempSaveProcedure()
    End Sub
    ''' <summary>
    ''' Each press flips m_SAVE_ACTIVE first. Turning it False parks a copy of the current items in
    ''' m_dtSTAVKE_SAVED and clears the bill. Turning it True clears the bill and restores that
    ''' copy. If nothing was parked, the Copy call throws after ClearData has already run, and the
    ''' empty Catch hides it.
    ''' </summary>
    Public Sub TempSaveProcedure()
        Try
            m_SAVE_ACTIVE = Not m_SAVE_ACTIVE
            If Not m_SAVE_ACTIVE Then
                btnSaveStavke.Appearance.Image = My.Resources.btn_SAVED_ITEMS_IMPORT_2
                ' DataTable.Copy copies structure and rows, so later edits to the bill do not
                ' alter the parked items.
                m_dtSTAVKE_SAVED = m_dtDataSource.Copy

                ClearData()

            Else
                btnSaveStavke.Appearance.Image = My.Resources.btn_SAVE_ITEMS
                ClearData()
                m_dtDataSource = m_dtSTAVKE_SAVED.Copy

                ' The restored table is rebound through a view that hides DELETED rows. After that
                ' the bill is recalculated and the grid is put back into add-row editing.
                grdStavke.Rows.AddRowModifiedByUser = True 'Prihvaćam dodavanje i uređivanje

                Dim dwStavke As New DataView(m_dtDataSource)
                dwStavke.RowFilter = "DELETED=FALSE"

                grdStavke.DataSource = dwStavke

                Recalculate_Bill()
                grdStavke.Focus()
                EnterEditModeOnAddRow()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtName_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtSearch.LostFocus
        Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The action depends on the activated column. MPC opens a keypad only for service rows when
    ''' MP_MPC_CHANGE_FOR_USLUGA is set. MPC_RABAT opens a keypad only when MANUAL_RABAT_CHANGE is
    ''' set. OPIS always opens the full keyboard. If a row is active but no cell is, the ActiveCell
    ''' access throws, and the empty Catch ignores it.
    ''' </summary>
    Private Sub grdStavke_AfterCellActivate(sender As Object, e As System.EventArgs) Handles grdStavke.AfterCellActivate
        Try

            If grdStavke.ActiveRow Is Nothing Then Return

            If grdStavke.ActiveCell.Column.Key = "MPC" Then

                If G_Postavke_LOCAL.MP_MPC_CHANGE_FOR_USLUGA Then
                    Dim RowIsUsluga As Boolean = GetValue(grdStavke.ActiveRow, "IS_USLUGA")
                    Dim RowMPC As Double = GetValue(grdStavke.ActiveRow, "MPC")
                    If RowIsUsluga Then
                        Dim numfrm As New frm_Insert_Touch_keyboard_number
                        numfrm.SetData(RowMPC, "MPC", False, False)
                        If numfrm.ShowDialog = DialogResult.OK Then
                            grdStavke.ActiveRow.Cells("MPC").Value = numfrm.keyboard_Value
                        End If
                        numfrm.Dispose()
                    End If
                End If

            ElseIf grdStavke.ActiveCell.Column.Key = "MPC_RABAT" Then

                If varConfig_FISKALIZACIJA.MANUAL_RABAT_CHANGE Then
                    Dim MPC_RABAT As Double = GetValue(grdStavke.ActiveRow, "MPC_RABAT")
                    Dim numfrm As New frm_Insert_Touch_keyboard_number
                    numfrm.SetData(MPC_RABAT, "MPC - rabat", False, False)
                    If numfrm.ShowDialog = DialogResult.OK Then
                        grdStavke.ActiveRow.Cells("MPC_RABAT").Value = numfrm.keyboard_Value

                    End If
                    numfrm.Dispose()
                End If

            ElseIf grdStavke.ActiveCell.Column.Key = "OPIS" Then

                Dim NAZIV As String = GetValue(grdStavke.ActiveRow, "OPIS")
                Dim numfrm As New frm_Insert_Touch_keyboard_full
                numfrm.SetData(NAZIV, 500, "Unesite opis artikla")
                If numfrm.ShowDialog = DialogResult.OK Then
                    grdStavke.ActiveRow.Cells("OPIS").Value = numfrm.keyboard_string
                End If
                numfrm.Dispose()

            End If

        Catch ex As Exception

        End Try
    End Sub




#End Region


End Class
