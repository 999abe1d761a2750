' Handles the offer form's toolbar, menu and keyboard actions: picking the company and contact,
' saving, editing, cancelling, printing, mailing, and making a seller order, bill or advance bill
' from the offer. Most actions read and write the shared m_Offer object and the m_mode value. Mode
' 3 saves by Insert, Edit switches to mode 1, and mode 2 is the state in which printing and the F6
' edit shortcut work and the F9 save shortcut is ignored. Company changes go through
' SetCompany_AutoRabat_PosebniCjenik and Check_DOC_MV_Type, so the discount and document type
' follow the chosen company. Saves, cancels and child forms that report ISChanged end in LoadData,
' which fills the form again from an offer object.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Core.Primitives
Imports Infragistics.UltraChart.Data
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports System.IO
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports Microsoft.Reporting.WinForms
Imports System.ComponentModel
Imports DRATATO
Imports DRATATO.BASE_Article
Imports DRATATO.BASE_Company

Partial Public Class frm_FIN_Offer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Report form from the last print preview, kept as a field because bwFileSave_DoWork reads its
    ''' LocalReport after the preview dialog has closed.
    ''' </summary>
    Private m_frmRep As frm_Report


    ''' <summary>
    ''' Lets the user pick a company from the company list dialog; a chosen id above zero replaces
    ''' the offer's company, clears the contact and reloads the company's discount for the new id.
    ''' </summary>
    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try
            Dim frmList As New DRATATO.frm_BASE_CompanyList(1, True, False)
            If frmList.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' An OK result with an id of zero or less leaves the offer untouched.
                If frmList.CHOSED_COMPANY_ID > 0 Then
                    m_Offer.COMPANY_NAME = frmList.CHOSED_COMPANY_NAME
                    lblCompany.Text = frmList.CHOSED_COMPANY_NAME
                    m_Offer.COMPANY_ID = frmList.CHOSED_COMPANY_ID
                    lblContact.Text = ""
                    m_Offer.CONTACT_ID = Nothing
                    ' m_COMPANY_RABAT is read right after this call, so the call must leave it
                    ' current for the newly chosen company.
                    SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Offer.COMPANY_ID, 0)

                    ' The question is asked only when there is a discount, at least one grid row
                    ' and FIN_HAVE_CJENICI is off. Example: a 10 % discount with three rows asks
                    ' once and, on Yes, writes 10 into RABAT of all three rows, replacing their
                    ' earlier values.
                    If ((m_COMPANY_RABAT > 0) And (grdStavke.Rows.Count > 0) And (mod_Global.G_Postavke_DB.FIN_HAVE_CJENICI = False)) Then
                        If MessageBox.Show("Za firmu je odobren popust od " & DoubleToString(m_COMPANY_RABAT) & " %." & vbNewLine & _
                                            "Želite li unesenim stavkama dodjeliti popust? ",
                                            "Upit",
                                            MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                            For i = 0 To grdStavke.Rows.Count - 1
                                grdStavke.Rows(i).Cells("RABAT").Value = m_COMPANY_RABAT
                            Next
                        End If
                    End If
                    ' Runs after every accepted company change, whether or not the discount was
                    ' applied, so the document type follows the new company.
                    Check_DOC_MV_Type()
                End If
            End If
            frmList.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try
            Dim frmList As New DRATATO.frm_BASE_ContactList(m_Offer.COMPANY_ID, m_Offer.COMPANY_NAME, True)
            If frmList.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Picking a contact also replaces the company with the contact's company. The
                ' company discount, price list and document type are reloaded for that company.
                If frmList.CHOSED_CONTACT_ID.Equals(Nothing) = False Then
                    m_Offer.CONTACT_NAME = frmList.CHOSED_CONTACT_NAME
                    lblContact.Text = frmList.CHOSED_CONTACT_NAME
                    m_Offer.CONTACT_ID = frmList.CHOSED_CONTACT_ID
                    m_Offer.COMPANY_NAME = frmList.CHOSED_COMPANY_NAME
                    lblCompany.Text = frmList.CHOSED_COMPANY_NAME
                    m_Offer.COMPANY_ID = frmList.CHOSED_COMPANY_ID
                    ' Unlike the company picker, no question about existing lines is asked here,
                    ' so rows already entered keep their RABAT values.
                    SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Offer.COMPANY_ID, 0)
                    Check_DOC_MV_Type()
                End If
            End If
            frmList.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Form-wide shortcuts: Escape closes, F3 opens the article list, F4 the service list, F6 edits
    ''' and F9 saves; any other key goes to ShowPrecaci. The button handlers are called with Nothing
    ''' for sender and args, which works because none of them reads those arguments.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F3 Then
            btnArticleList_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F4 Then
            btnUsluge_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F6 Then
            ' F6 only works in mode 2; btnEdit_Click still checks the user's rights before
            ' switching modes.
            If m_mode <> 2 Then Exit Sub
            btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Then
            ' F9 is ignored in mode 2, so the shortcut does not save from that state.
            If m_mode = 2 Then Exit Sub
            btnSave_Click(Nothing, Nothing)
        Else
            ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' Turns grid keys into cell-by-cell navigation that leaves each reached cell in edit mode.
    ''' Setting Handled to True stops the grid's own handling of the key; leaving it False hands the
    ''' key to the grid and the cell editor.
    ''' </summary>
    Private Sub grdStavke_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdStavke.KeyDown
        Try
            If grdStavke.ActiveRow Is Nothing Then Exit Sub
            If grdStavke.ActiveCell Is Nothing Then Exit Sub
            ' In the OPIS column every key but Tab goes to the editor, so Enter and the arrows act
            ' inside the text.
            If grdStavke.ActiveCell.Column.Key = "OPIS" AndAlso e.KeyCode <> Keys.Tab Then e.Handled = False : Exit Sub
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                ' Enter on the DELETE column only flags the row as DELETED and recalculates the
                ' totals; focus goes back to the grid.
                If grdStavke.ActiveCell.Column.Key = "DELETE" Then
                    grdStavke.ActiveRow.Cells("DELETED").Value = True
                    Recalculate()
                    grdStavke.Focus()
                ElseIf (grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Or grdStavke.ActiveCell.Column.Key = "ART_BAR_KOD") And varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS = True Then
                    grdStavke.Focus()
                    grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                    grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                    grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
                Else
                    ' Otherwise Enter moves one cell down and edits it, and on the add row
                    ' EnterEditModeOnAddRow takes over.
                    grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)
                    grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                    If grdStavke.ActiveRow.IsAddRow Then EnterEditModeOnAddRow()
                End If
            ElseIf e.KeyCode = Keys.Down Then
                ' In NAZIV and CODE the arrow keys stay with the cell editor instead of moving
                ' between rows.
                If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then e.Handled = False : Exit Sub
                e.Handled = True
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
            ElseIf (e.KeyCode = Keys.Up) Then
                If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then e.Handled = False : Exit Sub
                e.Handled = True
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell)
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
            ElseIf (e.KeyCode = Keys.Right) Then
                ' Right and Left move in tab order, not by screen position, and open the reached
                ' cell for editing.
                e.Handled = True
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab)
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
            ElseIf (e.KeyCode = Keys.Left) Then
                e.Handled = True
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PrevCellByTab)
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
            ElseIf (e.KeyCode = Keys.Tab) Then
                ' In mode 2 Tab is left to the grid's own handling.
                If m_mode = 2 Then Exit Sub
                e.Handled = True
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab)
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                Dim currentCell As UltraGridCell = grdStavke.ActiveCell
                ' Keeps tabbing until a cell really enters edit mode, passing over cells that
                ' cannot be edited. The loop ends when there is no active cell or NextCellByTab
                ' returns False, so it stops at the last cell.
                Do Until (currentCell Is Nothing) OrElse (currentCell.IsInEditMode)
                    If Not grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab) Then
                        Exit Do
                    End If
                    grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                    currentCell = grdStavke.ActiveCell
                Loop
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the worker's thread after the print preview closes and saves the previewed report to
    ''' FIN_OFFER_PATH; a blank or whitespace-only path skips saving. bwFileSave is a WithEvents
    ''' field, so each new worker assigned to it keeps this handler attached.
    ''' </summary>
    Private Sub bwFileSave_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwFileSave.DoWork
        Try
            If G_Postavke_DB.FIN_OFFER_PATH.Trim <> "" Then
                Dim Printer As New DRATATO.BASE_PrintReport
                Printer.Save(m_frmRep.rptViewer.LocalReport, 1, G_Postavke_DB.FIN_OFFER_PATH, False)
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Reloads the offer's articles through LoadOfferArticles, but only for users allowed to
    ''' administrate offers.
    ''' </summary>
    Private Sub btnCoppy_Click(sender As Object, e As EventArgs)
        Try
            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_OFFERS = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & _
                                "Obratite se administratoru!",
                                "Info",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
                Exit Sub
            End If
            LoadOfferArticles(m_Offer)

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Saves the offer: mode 3 inserts a new record and any other mode updates it. ISChanged then
    ''' tells the caller that something was saved, and LoadData fills the form again from m_Offer.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Check_DOC_MV_Type()
            ' Moving off the active cell takes the value being typed into its row before
            ' ValidateFields and SetData read the grid.
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)
            If ValidateFields() Then
                ' A False result from SetData stops the save before Insert or Update is called.
                If SetData() = False Then Exit Sub
                If m_mode = 3 Then
                    m_Offer.Insert()
                Else
                    m_Offer.Update()
                End If
                ISChanged = True
                LoadData(m_Offer)
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Switches to mode 1 after two checks: the user's offer rights, and, unless
    ''' FIN_ALLOW_OFFER_CHANGE is on, that no seller order or bill has been made from the offer
    ''' (SO_ID or BILL_ID above zero).
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_OFFERS = False Then
            MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine &
                            "Obratite se administratoru!",
                            "Info",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Information)
            Exit Sub
        End If
        If G_Postavke_DB.FIN_ALLOW_OFFER_CHANGE = False And (m_Offer.SO_ID > 0 Or m_Offer.BILL_ID > 0) Then
            MessageBox.Show("Nije dozvojena izmjena ponude iz koje je kreiran 'prodajni nalog' ili 'račun'." & vbNewLine &
                            "Obratite se administratoru!",
                            "Info",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The company's discount and price list are loaded again before editing, so lines added
        ' during the edit use current values.
        SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Offer.COMPANY_ID, 0)
        SetMode(1, Nothing)
    End Sub
    Private Sub btnCancel_Click_1(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' In mode 1 Cancel discards the edits by reloading through RefreshData; in any other mode
        ' it closes the form.
        If m_mode = 1 Then
            RefreshData()
        Else
            Me.Close()
        End If
    End Sub
    Public Sub RefreshData()
        Try
            ' The form is filled from a new FIN_Offer built from the stored ID, not from the
            ' object that was being edited.
            LoadData(New FIN_Offer(m_Offer.ID))
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the Text of the control the context menu was opened on. Both copy menu items share
    ''' this handler. Passing False means the copied text is not kept on the clipboard after the
    ''' application exits.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim item As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim menu As ContextMenuStrip = CType(item.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(menu.SourceControl.Text, False)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Clears the link the context menu was opened on and does nothing in mode 2. Clearing the
    ''' company also drops its discount and price list and checks the document type again; clearing
    ''' the contact leaves the company as it is.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click
        If m_mode = 2 Then Exit Sub
        Dim item As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim menu As ContextMenuStrip = CType(item.Owner, ContextMenuStrip)
        If menu.SourceControl.Equals(lblCompany) Then
            m_Offer.COMPANY_ID = Nothing
            lblCompany.Text = ""
            m_COMPANY_RABAT = 0
            m_dt_CompanyCjenik = Nothing
            Check_DOC_MV_Type()

        ElseIf menu.SourceControl.Equals(lblContact) Then
            m_Offer.CONTACT_ID = Nothing
            lblContact.Text = ""
        ElseIf menu.SourceControl.Equals(lblSkladiste) Then
            m_Offer.SKLADISTE_ID = Nothing
            lblSkladiste.Text = ""
        ElseIf menu.SourceControl.Equals(lblServisniNalog) Then
            m_Offer.SERVICE_NALOG_ID = Nothing
            lblServisniNalog.Text = ""
        ElseIf menu.SourceControl.Equals(lblUpit) Then
            m_Offer.UPIT_ID = Nothing
            lblUpit.Text = ""
        End If
    End Sub
    Private Sub btnGridSettings_Click(sender As Object, e As EventArgs) Handles btnGridSettings.Click
        Try
            Dim frmOpcije As New frm_GRID_SETTINGS(False)
            ' The grid appearance is applied again only when the settings dialog returns OK.
            If frmOpcije.ShowDialog = Windows.Forms.DialogResult.OK Then
                SetDataGridAppearence()
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnSellerOrder_Click(sender As Object, e As EventArgs) Handles btnSellerOrder.Click
        Try
            ' Blocked only when the Prodaja licence is missing and FIN_HAVE_SELLER_ORDERS is off
            ' as well; either one is enough to continue.
            If G_LicenceStruct.IS_Prodaja_Registered = False And G_Postavke_DB.FIN_HAVE_SELLER_ORDERS = False Then
                MessageBox.Show("Nelicencirani modul!",
                                "Info",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
                Exit Sub
            End If

            ' An SO_ID above zero means a seller order was already made from this offer, so the
            ' user can open it instead of making a second one.
            If m_Offer.SO_ID > 0 Then
                If MessageBox.Show("Iz ponude je već kreiran prodajni nalog " & DirectCast(m_Offer, FIN_Offer).SO_BROJ & "!" & vbNewLine & _
                                   "Želite li ga otvoriti?",
                                    "Upit",
                                    MessageBoxButtons.YesNo,
                                    MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ShowSellerOrderDetail(m_Offer.SO_ID)
                End If
            Else
                ' The new order form is filled from the offer. If it reports ISChanged, m_Offer is
                ' refreshed and the form reloaded to show the offer as it is after the order was
                ' made.
                Dim frmSellerOrder As frm_FIN_SellerOrder
                frmSellerOrder = New frm_FIN_SellerOrder()
                frmSellerOrder.LoadOffer(m_Offer)
                frmSellerOrder.ShowDialog()
                If frmSellerOrder.ISChanged Then
                    m_Offer.Refresh()
                    LoadData(m_Offer)
                End If
                frmSellerOrder.Dispose()
            End If

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Builds the offer into a new LocalReport, writes it into the temp folder, and opens a mail
    ''' with that file attached and the offer's mail address as recipient.
    ''' </summary>
    Private Sub btnSendMail_Click(sender As Object, e As EventArgs) Handles btnSendMail.Click
        Try
            Dim rpt As New LocalReport
            Dim frm As New frm_Report
            If frm.FIN_ISPIS_Ponuda(rpt, m_Offer, False, False) Then
                Dim straFile As String = System.IO.Path.GetTempPath()

                Dim Printer As New DRATATO.BASE_PrintReport
                Printer.PrintReport(rpt, 0, straFile, "")

                ' The attachment path is the temp folder plus the report's DisplayName plus .PDF,
                ' so it must match the file PrintReport writes in mode 0. Example: temp folder
                ' C:\Temp\ and display name Ponuda 5 give C:\Temp\Ponuda 5.PDF.
                straFile = straFile & rpt.DisplayName & ".PDF"
                straFile = straFile.Replace("\", "\\")
                Dim m_Mail As New DRATATO.BASE_MAPI
                m_Mail.AddAttachment(straFile)
                m_Mail.AddRecipientTo(m_Offer.GetOfferMail())

                ' Subject and body go through SetControlStatic under the keys FIN_PONUDA and
                ' FIN_MAIL_OFFER, and the subject ends with OFFER_LABEL.
                m_Mail.SendMailPopup(DRATATO.mod_Language.SetControlStatic("Ponuda", "FIN_PONUDA", False) & " " & m_Offer.OFFER_LABEL, DRATATO.mod_Language.SetControlStatic("Poštovani," & vbCrLf &
                                                                         "ponuda je u privitku mail -a." & vbCrLf &
                                                                         "Lijep pozdrav", "FIN_MAIL_OFFER", False))
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' In mode 2 only: builds the report into a new m_frmRep and shows it, then starts bwFileSave
    ''' so the report is saved to FIN_OFFER_PATH after the preview closes.
    ''' </summary>
    Private Sub btnPrintPreview_Click(sender As Object, e As EventArgs) Handles btnPrintPreview.Click
        Try
            If m_mode = 2 Then
                ' The previous report form is disposed only when no save is running, because
                ' bwFileSave_DoWork still reads that form's report.
                If m_frmRep IsNot Nothing AndAlso (bwFileSave Is Nothing OrElse Not bwFileSave.IsBusy) Then m_frmRep.Dispose()
                m_frmRep = New frm_Report
                If m_frmRep.FIN_ISPIS_Ponuda(m_frmRep.rptViewer.LocalReport, m_Offer, False, False) Then
                    m_frmRep.ShowDialog()
                    ' A new worker is created for each preview, because RunWorkerAsync throws on a
                    ' worker that is still busy.
                    bwFileSave = New System.ComponentModel.BackgroundWorker
                    bwFileSave.RunWorkerAsync()
                End If
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnArticleList_Click(sender As Object, e As EventArgs) Handles btnArticleList.Click
        Try
            ' F3 also comes here; ExitAfterSelect is passed as False, with search field 3 and
            ' empty search text.
            OpenArticalList(False, 3, "")
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            ' Prints the saved offer straight to the printer; btnPrintPreview shows it first.
            If m_mode = 2 Then
                ' The report is built in a temporary frm_Report, which is disposed afterwards
                ' whether or not the build succeeded.
                Dim rpt As New LocalReport
                Dim frm As New frm_Report
                If frm.FIN_ISPIS_Ponuda(rpt, m_Offer, False, False) Then
                    Dim Printer As New DRATATO.BASE_PrintReport
                    Printer.PrintReport(rpt, 1)
                End If
                frm.Dispose()
            End If
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnAvans_Click(sender As Object, e As EventArgs) Handles btnAvans.Click
        Try
            ' A new advance (predujam) bill for the saved offer, with the checks of the other new-bill actions.
            If m_mode <> 2 Then Exit Sub
            ' Checks run in order: a closed year, then the licence, where either Prodaja or
            ' Maloprodaja is enough, then the user's bill rights.
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(DRATATO.mod_Language.modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If Not G_LicenceStruct.IS_Prodaja_Registered And Not G_LicenceStruct.IS_Maloprodaja_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frmAvans As New frm_FIN_Avans
            ' The advance form is opened in mode 3 and filled from the offer; if it reports a
            ' change, this offer is reloaded.
            frmAvans.SetMode(3)
            frmAvans.LoadOfferData(m_Offer)
            frmAvans.ShowDialog()
            If frmAvans.ISChanged Then RefreshData()
            frmAvans.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the article list and keeps it in m_FRM_LIST_ARTICALS: the first call builds it and
    ''' later calls only reset its filter through SetTXT_Filter. The list is told whether the grid
    ''' accepts new rows, the value list is reloaded if the list reports ISChanged, and the focus is
    ''' then moved to the cell where typing continues.
    ''' </summary>
    Private Sub OpenArticalList(Optional ExitAfterSelect As Boolean = False, Optional iSearchFild As Integer = 3, Optional sSearchTxt As String = "")
        Try
            ' The same value goes to the constructor and to SetTXT_Filter, so a reused list gets
            ' the same setting as a new one.
            Dim varAllow_ENTER_EDIT As Integer = 4
            If m_FRM_LIST_ARTICALS Is Nothing Then
                m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(varAllow_ENTER_EDIT, False, (grdStavke.DisplayLayout.Override.AllowAddNew <> Infragistics.Win.UltraWinGrid.AllowAddNew.No), -1, False, False, ExitAfterSelect, iSearchFild, ART_LIST_SHOW_FIRST, sSearchTxt, True, "", True, 2, False)
            Else
                m_FRM_LIST_ARTICALS.SetTXT_Filter(sSearchTxt, False, (grdStavke.DisplayLayout.Override.AllowAddNew <> Infragistics.Win.UltraWinGrid.AllowAddNew.No), ExitAfterSelect, varAllow_ENTER_EDIT)
            End If

            m_FRM_LIST_ARTICALS.ShowDialog()
            If m_FRM_LIST_ARTICALS.ISChanged Then
                LoadProductsValueList()
            End If
            ' ART_LIST_SHOW_FIRST only reaches the list when it is first built, and it is cleared
            ' after every showing.
            ART_LIST_SHOW_FIRST = False
            If grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop Then
                If grdStavke.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop Then
                    ' After a pick with ExitAfterSelect, focus goes to PRICE when
                    ' FIN_NOT_USE_ARTICALS_VALUE_LIST, FOCUS_PRICE_NO_VALUE_LIST and
                    ' FIN_ALLOW_PRICE_CHANGE are all on. Otherwise it goes to QUANTITY when
                    ' KOLICINA_ON_ENTER_PRESS is on, and else to the add row. Without
                    ' ExitAfterSelect it goes to the add row.
                    If ExitAfterSelect Then
                        If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                            If G_Postavke_LOCAL.FOCUS_PRICE_NO_VALUE_LIST And G_Postavke_DB.FIN_ALLOW_PRICE_CHANGE Then
                                grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("PRICE")
                                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
                            ElseIf varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS = True Then
                                grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
                            Else
                                EnterEditModeOnAddRow()
                            End If
                        Else
                            If varConfig_FISKALIZACIJA.KOLICINA_ON_ENTER_PRESS = True Then
                                grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("QUANTITY")
                                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
                            Else
                                EnterEditModeOnAddRow()
                            End If
                        End If
                    Else
                        EnterEditModeOnAddRow()
                    End If
                End If
            End If


        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opened by F4: builds a separate list with 2 as first argument, then disposes it and sets the
    ''' shared field to Nothing, so the next OpenArticalList call builds a fresh list instead of
    ''' reusing this one. The value list is reloaded every time, not only on ISChanged.
    ''' </summary>
    Private Sub btnUsluge_Click(sender As Object, e As EventArgs)
        Try
            m_FRM_LIST_ARTICALS = New frm_FIN_ArticleList(2, False, (grdStavke.DisplayLayout.Override.AllowAddNew <> Infragistics.Win.UltraWinGrid.AllowAddNew.No), -1, False, False, False, 3, False, "", True, "", False, 2, False)
            m_FRM_LIST_ARTICALS.ShowDialog()
            m_FRM_LIST_ARTICALS.Dispose()
            m_FRM_LIST_ARTICALS = Nothing
            LoadProductsValueList()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Makes a bill from the offer, or offers to open the bill already made from it. Checks run in
    ''' order: a BackOffice licence blocks the option, then the user's bill rights, and, only when
    ''' making a new bill, a closed year.
    ''' </summary>
    Private Sub btnBill_Click(sender As Object, e As EventArgs) Handles btnBill.Click
        Try
            Try
                If G_LicenceStruct.IS_BackOffice_Registered Then
                    MessageBox.Show("Nedostupna opcija." & vbNewLine &
                                    "Obratite se administratoru!",
                                    "Info",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
                    Exit Sub
                End If
                If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS = False Then
                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine &
                                    "Obratite se administratoru!",
                                    "Info",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
                    Exit Sub
                End If

                If m_Offer.BILL_ID > 0 Then
                    If MessageBox.Show("Iz ponude je već kreiran račun " & m_Offer.BILL_BROJ & "!" & vbNewLine &
                                       "Želite li ga otvoriti?",
                                       "Upit",
                                       MessageBoxButtons.YesNo,
                                       MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ShowBillDetail(m_Offer.BILL_ID)
                    End If
                Else
                    If G_Postavke_DB.SYS_YEAR_CLOSED Then
                        MessageBox.Show(DRATATO.mod_Language.modPUB_ADMINISTRATE_DOCUMENT_FORBDEN,
                                        "Info",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    ' NewBill gets the offer with every other argument Nothing, False or 0; a True
                    ' result means a bill was made, and RefreshData then reloads the offer.
                    If NewBill(m_Offer, Nothing, Nothing, False, Nothing, Nothing, Nothing, Nothing, Nothing, 0) Then
                        RefreshData()
                    End If
                End If
            Catch ex As Exception
                DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblServisniNalog_Click(sender As Object, e As EventArgs) Handles lblServisniNalog.Click
        ' SERVICE_NALOG_ID is passed as it stands, including after the context menu has cleared it
        ' to Nothing.
        ShowServisniNalogDetail(m_Offer.SERVICE_NALOG_ID)
    End Sub
End Class
