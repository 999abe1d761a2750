' Sets up the seller order list form on load, handles its keyboard shortcuts and runs the actions
' offered by the grid's cell buttons. Load styles the controls, fills the year combo and date
' range through SetControls, then runs btnFind_Click to fill grdItems before setting
' m_FORM_LOADED. A cell button either opens the order detail or the receipt detail, or shows a
' choice dialog whose result drives template output, bill creation, status change, receipt
' creation or receipt report printing. After an action that changes data, the list is reloaded
' with btnFind_Click and the same order is reselected by SO_ID with GridRowSelect, so the user
' stays on the row they acted on. SO_StatusChange serves both the template path and the explicit
' status option.
Imports DRATATO
Imports DRATATO.mod_Functions
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language
Imports DRATATO.mod_GUI
Imports System.IO
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Reporting.WinForms


Partial Public Class frm_FIN_SellerOrderList_Administration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Styling comes first, SetControls then writes default values, and the initial search runs
    ''' last; m_FORM_LOADED becomes True only after that first search has filled the grid.
    ''' </summary>
    Private Sub frm_ListaDjelatnosti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panSelect.BackColor = Var_Color_PanelBackground
        SplitContainer1.Panel2.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_FormBackground

        SET_GUI_TITLE_SMALL(lblTitle1)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_MAIN(lblTitle)

        SET_GUI_TEXTBOX(txtSearch, True, True, False)

        SET_GUI_FORM_CALENDAR_COMBO(dtStart, True)
        SET_GUI_FORM_CALENDAR_COMBO(dtEnd, True)

        SET_GUI_LABEL_LINK(lblCompany, False)
        SET_GUI_LABEL_LINK(lblContact, False)
        SET_GUI_LABEL_VALUE(lblOrgJed, False)
        SET_GUI_LABEL_VALUE(lblStatus, False)
        SET_GUI_LABEL_LINK(lblUserAssign, False)
        SET_GUI_LABEL_VALUE(lblResult, True)

        ' Runs before the initial search at the end of this handler, so the year combo and both
        ' date combos already hold their defaults when the list is first loaded.
        SetControls()


        ttInfo.SetToolTip(btnAdd, "Novi prodajni nalog (F5 ili Insert)")
        ttInfo.SetToolTip(btnDetail, "Detalji  prodajnog naloga")
        ttInfo.SetToolTip(btnDelete, "Izbriši  prodajni nalog")
        ttInfo.SetToolTip(btnExportExcel, "Izvoz liste u excel dokument")
        ttInfo.SetToolTip(btnAkcije, "Akcije")

        ' Called with Nothing arguments, the same way the row actions below trigger a reload.
        btnFind_Click(Nothing, Nothing)
        m_FORM_LOADED = True

    End Sub


    Sub SetControls()
        Try
            ' Adds eleven years, newest first: if Now.Year is Y, the items are Y, Y-1 … Y-10, so
            ' index 0 selects the current year.
            For i As Integer = 0 To 10
                cmbYear.Items.Add(Now.Year - i)
            Next
            cmbYear.SelectedIndex = 0

            dtEnd.Value = Now
            ' The default range runs from midnight on the first day of the current month to the
            ' current moment; on the 17th, for example, it covers the 1st through the 17th up to
            ' now.
            dtStart.Value = New DateTime(Now.Year, Now.Month, 1)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub frm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            If e.KeyCode = Keys.Escape Then
                Me.Close()
            Else
                ' Ctrl combinations all go to ShowPrecaci, and F5 or Insert opens a new order
                ' through btnAdd_Click; neither reaches the navigation branch below.
                If e.Control Then
                    ShowPrecaci(e)
                ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
                    btnAdd_Click(Nothing, Nothing)
                Else
                    ' When the active control takes typed text, the handler stops here, so arrows
                    ' and typed characters stay with that control and don't move focus to the grid
                    ' or search box.
                    If ControlAceptText(Me.ActiveControl) Then
                        Exit Sub
                    End If

                    ' Up and Down only move focus into the grid, to its first or last row, when
                    ' the grid isn't already focused; once focused, the grid handles arrow
                    ' navigation itself.
                    If e.KeyCode = Keys.Down Then
                        If Not grdItems.Focused Then
                            grdItems.Focus()
                            grdItems.PerformAction(UltraGridAction.FirstRowInBand)
                        End If
                    ElseIf e.KeyCode = Keys.Up Then
                        If Not grdItems.Focused Then
                            grdItems.Focus()
                            grdItems.PerformAction(UltraGridAction.LastRowInBand)
                        End If
                    ElseIf SearchKeyText(e) <> "" Then
                        If Not txtSearch.Focused Then
                            txtSearch.Focus()
                            txtSearch.Text = SearchKeyText(e)
                            txtSearch.Select(txtSearch.Text.Length, 0)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub grdUsers_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.AfterRowActivate
        Try

            ' Selecting the activated row keeps the highlighted row the same as ActiveRow, which
            ' the cell button actions read their IDs from.
            grdItems.ActiveRow.Selected = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdOffers_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            ' Dispatches on the column key of the clicked button. The IDs below come from
            ' grdItems.ActiveRow rather than from e.Cell.Row.
            If e.Cell.Column.Key = "SO_LABEL" Then
                btnDetail_Click(Nothing, Nothing)
            ElseIf e.Cell.Column.Key = "RCPT_LABEL" Then
                Dim iRCPT_ID As Integer = GetValue(grdItems.ActiveRow, "RCPT_ID")
                ShowReceptDetail(iRCPT_ID)
            ElseIf e.Cell.Column.Key = "AKCIJA" Then
                ' Loads the full order by SO_ID, since the menu and every action below need its
                ' document counts, bill, receipt and status fields.
                Dim iSO_ID As Integer = GetValue(grdItems.ActiveRow, "SO_ID")
                Dim oSO As New FIN_SellerOrder(iSO_ID)
                Using frm As New frm_BASE_ChoseFORM(True)
                Dim sMain As String = GetValueString(e.Cell.Row, "")

                frm.StartPosition = FormStartPosition.Manual
                ' Places the dialog's right edge at the cursor: with the cursor at X=900 and a
                ' dialog width of 300, the dialog's left edge is at 600.
                frm.Location = New Point(Cursor.Position.X - frm.Width, Cursor.Position.Y)

                ' Template options for the seller order module are loaded first; the fixed options
                ' added next use IDs 4, 1, 6, 61, 62 and 99, which the branches below test.
                frm.LoadPredlosci_DB(DOC_MODUL.SELLER_ORDER)
                frm.ADD_OPTION(4, "Izmjeni status", 0)

                ' The bill option appears only when BILL_COUNT_NO_AVANS in the first row of
                ' dtDocumentCounts is 0, so this expects that table to have at least one row.
                If GetValue(oSO.dtDocumentCounts.Rows(0), "BILL_COUNT_NO_AVANS") = 0 Then
                    frm.ADD_OPTION(1, "Kreiraj račun", 0)
                End If

                Dim iRCPT_ID As Integer = GetValue(grdItems.ActiveRow, "RCPT_ID")

                ' The receipt options depend on RCPT_ID: 0 offers a new receipt, a positive value
                ' offers the two print options, and a negative value offers none.
                If G_Postavke_DB.FIN_HAVE_HZZO_RECEPTI And iRCPT_ID = 0 Then
                    frm.ADD_OPTION(6, "Novi recept", 0)
                End If

                If G_Postavke_DB.FIN_HAVE_HZZO_RECEPTI And iRCPT_ID > 0 Then
                    frm.ADD_OPTION(61, "RECEPT- Ispis računa HZZO-a na potvrdu", 0)
                    frm.ADD_OPTION(62, "RECEPT- Ispis računa za HZZO", 0)
                End If

                frm.ADD_OPTION(99, "Odustani", 0)

                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If frm.OptionChosed = 99 Then Exit Sub

                    ' A positive Option_Predlozak_ID means a template was picked, and this branch
                    ' runs instead of any OptionChosed branch.
                    If frm.Option_Predlozak_ID > 0 Then


                        Dim oPred As New cls_Predlozak(frm.Option_Predlozak_ID)
                        'locals
                        Dim sNewFilePath As String = ""
                        ' The order's document folder is the target for both template kinds; an
                        ' empty value routes the non-RDLC path to the setup prompt.
                        Dim sFoldCust As String = oSO.GetDocumentPath()


                        ' For RDLC templates, the report is filled from the order and shown. It is
                        ' then saved through PrintReport with mode 0 into the order folder, unless
                        ' a file already exists at the report's DisplayName. Nothing is shown or
                        ' saved when ISPIS_Predlozak_SO returns False.
                        If oPred.IS_RDLC Then
                            'NEW RDLC
                            m_frmRep = New frm_Report
                            If m_frmRep.ISPIS_Predlozak_SO(m_frmRep.rptViewer.LocalReport, oSO, oPred.PATH) Then

                                m_frmRep.ShowDialog()


                                If File.Exists(m_frmRep.rptViewer.LocalReport.DisplayName) Then
                                    MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else
                                    'Print report TO PDF
                                    Dim s As New BASE_PrintReport
                                    s.PrintReport(m_frmRep.rptViewer.LocalReport, 0, sFoldCust, "")
                                End If

                            End If
                        Else
                            'OLD RDLC
                            Try

                                'get folder path
                                If sFoldCust <> "" Then
                                    ' For non-RDLC templates, the template file is copied under
                                    ' its own name into the order folder and then opened: template
                                    ' Offer.docx and folder F give F\Offer.docx.
                                    If sFoldCust <> "" Then
                                        Dim frmFile As New frm_Base_DocumentLista(sFoldCust, True, True, False)

                                        Dim info As New System.IO.FileInfo(oPred.PATH)
                                        Dim sFileName = info.Name
                                        Dim sExt = info.Extension
                                        Dim sFileName_NOEXT = sFileName.Substring(0, sFileName.Length - sExt.Length)

                                        sNewFilePath = sFoldCust & "\" & sFileName
                                        ' An existing copy is never overwritten, but it still
                                        ' exists at the check below, so the user's earlier copy is
                                        ' opened instead.
                                        If IO.File.Exists(sNewFilePath) Then
                                            MessageBox.Show("Datoteka već postoji u sistemu!", "Info", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        Else

                                        'copy File
                                        Dim resCopy = DRATATO.mod_IO_Files.CopyFile(oPred.PATH, sNewFilePath)
                                        ' CopyFile reports success with iCodeID 1; any other code
                                        ' shows its message, and since no file then exists at the
                                        ' target, nothing is opened.
                                        If resCopy.iCodeID <> 1 Then
                                            MessageBox.Show(resCopy.sMessage, "Greška", _
                                              MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        End If
                                        End If

                                    End If

                                    If IO.File.Exists(sNewFilePath) Then

                                        Dim myProcess As New Process
                                        Dim startInfo As New ProcessStartInfo(sNewFilePath)
                                        ' Shell execution opens the document with the program
                                        ' associated with its extension, instead of trying to run
                                        ' the file itself.
                                        startInfo.UseShellExecute = True
                                        startInfo.WindowStyle = ProcessWindowStyle.Normal
                                        myProcess.StartInfo = startInfo
                                        myProcess.Start()
                                    End If

                                Else

                                    ' With no document path for the order, the user may open the
                                    ' finance administration form; the template isn't copied
                                    ' either way.
                                    If MessageBox.Show("Nije postavljena staza za spremanje naloga." + vbNewLine + "Želite li otvoriti formu za administraciju?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                                        Dim frmAdmin As New frm_ADMIN_SYSTEM_FINANCE_orig
                                        frmAdmin.RefreshData()
                                        frmAdmin.ShowDialog()
                                        frmAdmin.Dispose()
                                    End If
                                End If
                            Catch ex As Exception
                                MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If
                        ' A template with a positive STATUS_ID then moves the order to that
                        ' status. This runs whether or not the output above was produced, and
                        ' SO_StatusChange still asks for confirmation.
                        If oPred.STATUS_ID > 0 Then
                            SO_StatusChange(oSO, oPred.STATUS_ID)
                        End If

                    Else

                        If frm.OptionChosed = 1 Then
                            'Kreiranje računa
                            Try


                                ' Checks before billing, in order: closed year, licence (either
                                ' the sales or the retail module is enough), the user's bill
                                ' right, then a confirmation when the order already has a bill.
                                If G_Postavke_DB.SYS_YEAR_CLOSED Then
                                    MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                If Not G_LicenceStruct.IS_Prodaja_Registered And Not G_LicenceStruct.IS_Maloprodaja_Registered Then
                                    MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                'provjera ovlasti
                                If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                                    MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                If oSO.BILL_ID > 0 Then
                                    If MessageBox.Show("Iz naloga je već kreiran račun " & oSO.BILL_BROJ & "!" & vbNewLine & "Želite li ga nastaviti s odabranom opcijom ?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                                End If

                                ' Only NewBill's boolean result is used here; True triggers the
                                ' reload and reselection of this order.
                                If NewBill(Nothing, oSO, Nothing, False, Nothing, Nothing, Nothing, Nothing, Nothing, 0) Then
                                    btnFind_Click(Nothing, Nothing)
                                    GridRowSelect(Me.grdItems, oSO.ID, "SO_ID")
                                End If

                            Catch ex As Exception
                                SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try

                        ElseIf frm.OptionChosed = 4 Then
                            'PROMJENI STATUS
                            SO_StatusChange(oSO, 0)
                        ElseIf frm.OptionChosed = 6 Then
                            'RECEPT
                            Try


                                ' Checks before creating a receipt: closed year, the user's bill
                                ' right, an existing receipt on the order, and the tax group
                                ' setting for aids.
                                If G_Postavke_DB.SYS_YEAR_CLOSED Then
                                    MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                'provjera ovlasti
                                If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                                    MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                If oSO.RECEPT_ID > 0 Then
                                    MessageBox.Show("Iz naloga je već kreiran recept " & oSO.RECEPT_LABEL & "!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    Exit Sub
                                End If

                                If G_Postavke_DB.SYS_YEAR_CLOSED Then
                                    MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                ' With no tax group set, the user may fix it in the receipt
                                ' administration form, but the handler exits afterwards either
                                ' way, so the option has to be chosen again.
                                If G_Postavke_DB.RCPT_POMAGALO_TAX_ID = 0 Then
                                    If MessageBox.Show("Nije postavljena pdv grupa za pomagala. Želite li otvoriti formu za administraciju", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

                                        Dim frmAdmin As New frm_Admin_SYSTEM_RECEPTI
                                        frmAdmin.RefreshData()
                                        frmAdmin.ShowDialog()
                                        frmAdmin.Dispose()
                                    End If
                                    Exit Sub
                                End If

                                Dim oFormRecept As New frm_Recept
                                ' The mode is set before the order data is loaded into the receipt
                                ' form; the list is reloaded only when that form reports
                                ' ISChanged.
                                oFormRecept.SetMode(3)
                                oFormRecept.LoadSO_Data(oSO)

                                oFormRecept.ShowDialog()

                                If oFormRecept.ISChanged Then
                                    btnFind_Click(Nothing, Nothing)
                                    GridRowSelect(Me.grdItems, oSO.ID, "SO_ID")
                                End If
                                oFormRecept.Dispose()
                            Catch ex As Exception
                                SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try
                        ElseIf frm.OptionChosed = 61 Then
                            'recept ispis
                            Try

                                ' The receipt is loaded from the row's RCPT_ID, and printing
                                ' requires it to be linked to a retail bill (BILL_ID > 0).
                                Dim iRecept_ID As Integer = GetValue(grdItems.ActiveRow, "RCPT_ID")
                                Dim oRCPT As New FIN_Recept(iRecept_ID)

                                If oRCPT.BILL_ID <= 0 Then
                                    MessageBox.Show("Nije kreiran račun maloprodajni račun! ", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                ' A report is produced only for a nonzero IZNOS_OSNOVNO. It is
                                ' filled into a fresh LocalReport and passed to PrintReport with
                                ' mode 1 and the order's document folder.
                                If oRCPT.IZNOS_OSNOVNO <> 0 Then

                                    Dim oRepX_OSNOVNO As New LocalReport
                                    Dim frmRepX As New frm_Report
                                    If frmRepX.ISPIS_RECEPT_ISPIS_POLRDJINA(oRepX_OSNOVNO, oRCPT) Then


                                        Dim oFunc As New BASE_PrintReport
                                        Dim sFilePath As String = oSO.GetDocumentPath()
                                        oFunc.PrintReport(oRepX_OSNOVNO, 1, sFilePath, "")
                                    End If
                                End If
                            Catch ex As Exception
                                SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try
                        ElseIf frm.OptionChosed = 62 Then
                            'recept RACUN
                            Try
                                ' Builds up to two reports, one for each nonzero amount: with
                                ' IZNOS_OSNOVNO 0 and IZNOS_DOPUNSKO 15, only the DOPUNSKO report
                                ' is produced. Both go to the same order folder.
                                Dim iRecept_ID As Integer = GetValue(grdItems.ActiveRow, "RCPT_ID")
                                Dim oRCPT As New FIN_Recept(iRecept_ID)

                                If oRCPT.BILL_ID <= 0 Then
                                    MessageBox.Show("Nije kreiran račun maloprodajni račun! ", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If


                                ' Read once, so both reports below use the same path.
                                Dim sFilePath As String = oSO.GetDocumentPath()


                                If oRCPT.IZNOS_OSNOVNO <> 0 Then

                                    Dim oRepX_OSNOVNO As New LocalReport
                                    Dim frmRepX As New frm_Report
                                    If frmRepX.ISPIS_RECEPT_RACUN_HZZO_OSNOVNO(oRepX_OSNOVNO, oRCPT) Then

                                        Dim oFunc As New BASE_PrintReport
                                        oFunc.PrintReport(oRepX_OSNOVNO, 1, sFilePath, "")
                                    End If
                                End If

                                'doplata
                                If oRCPT.IZNOS_DOPUNSKO <> 0 Then

                                    Dim oRepX_DOPUNSKO As New LocalReport
                                    Dim frmRepX As New frm_Report
                                    If frmRepX.ISPIS_RECEPT_RACUN_HZZO_DOPUNSKO(oRepX_DOPUNSKO, oRCPT) Then

                                        Dim oFunc As New BASE_PrintReport
                                        oFunc.PrintReport(oRepX_DOPUNSKO, 1, sFilePath, "")
                                    End If

                                End If
                            Catch ex As Exception
                                SHOW_EXCEPTION_MESSAGE(ex.Message)
                            End Try
                        End If


                    End If
                End If
                End Using

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Changes an order's status after checking the user's order right. A nonzero iNewStatusID is
    ''' used directly, and 0 lets the user pick a status; either way, the change is confirmed before
    ''' it is saved.
    ''' </summary>
    Sub SO_StatusChange(ByRef oSO As FIN_SellerOrder, Optional iNewStatusID As Integer = 0)
        Try
            'provjera ovlasti
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_SO Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." + vbNewLine + "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim iNewStatus_ID As Integer
            Dim sNewStatusLabel As String = ""
            If iNewStatusID = 0 Then
                Dim frm As New frm_FIN_SellerOrderStatusLista(True, True)

                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' With no active row in the picker, iNewStatus_ID stays 0, and the method
                    ' exits below without asking.
                    If frm.grdItems.ActiveRow Is Nothing = False Then
                        sNewStatusLabel = GetValue(frm.grdItems.ActiveRow, "SOS_NAZIV")
                        iNewStatus_ID = GetValue(frm.grdItems.ActiveRow, "SOS_ID")
                    End If
                End If
                frm.Dispose()
            Else
                iNewStatus_ID = iNewStatusID
                ' An ID whose label lookup returns an empty string is treated as unknown and reset
                ' to 0, which cancels the change.
                sNewStatusLabel = Get_SO_StatusByID(iNewStatusID)
                If sNewStatusLabel = "" Then iNewStatus_ID = 0
            End If



            If iNewStatus_ID = 0 Then Exit Sub
            ' Choosing the current status exits silently, without a prompt or a save.
            If (oSO.STATUS_ID = iNewStatus_ID) Then Exit Sub

            If MessageBox.Show("Želite li promjeniti status predmeta iz '" + oSO.STATUS + "' u '" + sNewStatusLabel + "' ?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                ' STATUS_ID is set on the passed object before UpdateStatus, so if UpdateStatus
                ' throws, the object keeps the new value while the error is shown.
                oSO.STATUS_ID = iNewStatus_ID

                Try
                    oSO.UpdateStatus()

                    ' The reload and reselection sit inside the same Try as UpdateStatus, so a
                    ' failed save skips the refresh.
                    btnFind_Click(Nothing, Nothing)
                    GridRowSelect(Me.grdItems, oSO.ID, "SO_ID")
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            End If


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
