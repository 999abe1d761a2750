' Sets up the reservation list form, routes keyboard shortcuts and handles the grid's cell
' buttons. The main cell button opens an action menu for the row's seller order: run a document
' template, change the status, create a bill or recept, or print recept reports. On load, the
' controls are styled, SetControls fills the year combo and date range, then btnFind_Click fills
' grdItems before m_FORM_LOADED is set. Each action that changes data reloads the grid through
' btnFind_Click and reselects the same SO_ID row with GridRowSelect. SO_StatusChange serves both
' the template path, which passes a fixed status, and the manual status option, which passes 0 to
' pick one from a list.
#Region "IMPORTS"

Imports DRATATO.mod_Functions
Imports DRATATO.mod_Language
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid
Imports System.IO
Imports Microsoft.Reporting.WinForms

#End Region

Partial Public Class frm_RezervacijeLista
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Styling comes first, then defaults, then the first search. m_FORM_LOADED is set last, only
    ''' after that initial search has returned.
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

        SET_GUI_LABEL_LINK(lblResurs, False)
        SET_GUI_LABEL_VALUE(lblResult, True)

        ' Runs before the initial search below, so the year combo and both date pickers already
        ' hold their defaults when btnFind_Click is called.
        SetControls()


        ttInfo.SetToolTip(btnAdd, "Novi prodajni nalog (F5 ili Insert)")
        ttInfo.SetToolTip(btnDetail, "Detalji  prodajnog naloga")
        ttInfo.SetToolTip(btnDelete, "Izbriši  prodajni nalog")

        ttInfo.SetToolTip(btnExportExcel, "Izvoz liste u excel dokument")


        ' The search handler is called directly with Nothing for sender and arguments, the same
        ' pattern used after every data change in this file.
        btnFind_Click(Nothing, Nothing)
        m_FORM_LOADED = True

    End Sub


    ''' <summary>
    ''' Fills cmbYear with the current year and the ten before it, newest first. If Now.Year is Y
    ''' the items are Y, Y-1 … Y-10, which is eleven entries because both loop bounds are inclusive.
    ''' The date range runs from midnight on the first of the current month to the current moment.
    ''' </summary>
    Sub SetControls()

        Try


            For i = 0 To 10
                Me.cmbYear.Items.Add((Now.Year) - i)
            Next

            ' Index 0 is the current year, because the loop added it first.
            Me.cmbYear.SelectedIndex = 0

            Me.dtEnd.Value = Now
            Me.dtStart.Value = New Date(Now.Year, Now.Month, 1)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' The branch order decides precedence. Escape closes the form. Any Ctrl combination goes to
    ''' ShowPrecaci before F5/Insert are checked, so Ctrl+F5 does not add a record. Exceptions here
    ''' are swallowed without a message.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            If e.KeyCode = Keys.Escape Then

                Me.Close()
            ElseIf e.Control Then

                ShowPrecaci(e)


            ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then

                btnAdd_Click(Nothing, Nothing)

            Else

                ' When the active control takes text input (as judged by ControlAceptText), the
                ' key is left to that control. This stops arrows and typing from jumping to the
                ' grid or the search box.
                If DRATATO.mod_Functions.ControlAceptText(ActiveControl) Then


                    Exit Sub
                End If

                ' Up and Down only move focus into the grid and step one row when the grid is not
                ' already focused. Once it has focus, the grid handles the arrows itself.
                If e.KeyCode = Keys.Down Then

                    If Not Me.grdItems.Focused Then
                        Me.grdItems.Focus()
                        Me.grdItems.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextRow)
                    End If

                ElseIf e.KeyCode = Keys.Up Then

                    If Not Me.grdItems.Focused Then
                        Me.grdItems.Focus()
                        Me.grdItems.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PrevRow)

                    End If

                ElseIf SearchKeyText(e) <> "" Then

                    ' Typing a searchable key anywhere else moves focus to txtSearch and replaces
                    ' its text with that key's text. The caret goes to the end so later
                    ' keystrokes, now received by the box itself, append after it.
                    If Not Me.txtSearch.Focused Then
                        Me.txtSearch.Focus()
                        txtSearch.Text = SearchKeyText(e)
                        Me.txtSearch.Select(Me.txtSearch.Text.Length, 0)
                    End If

                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keeps the activated row also selected. If ActiveRow is Nothing, the resulting exception is
    ''' shown as a message.
    ''' </summary>
    Private Sub grdUsers_AfterRowActivate(sender As Object, e As EventArgs) Handles grdItems.AfterRowActivate


        Try

            grdItems.ActiveRow.Selected = True

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches on the clicked column's key: RR_ID opens the detail view, RCPT_LABEL opens the
    ''' recept by the row's RCPT_ID, and AKCIJA builds the action menu. Row values are read from
    ''' grdItems.ActiveRow, not from e.Cell.Row.
    ''' </summary>
    Private Sub grdOffers_ClickCellButton(sender As Object, e As CellEventArgs) Handles grdItems.ClickCellButton
        Try


            If e.Cell.Column.Key = "RR_ID" Then

                btnDetail_Click(Nothing, Nothing)

            ElseIf e.Cell.Column.Key = "RCPT_LABEL" Then


                Dim iID As Integer = GetValue(grdItems.ActiveRow, "RCPT_ID")
                mod_Functions.ShowReceptDetail(iID)


            ElseIf e.Cell.Column.Key = "AKCIJA" Then


                Dim iSOID As Integer = GetValue(grdItems.ActiveRow, "SO_ID")
                ' The full order is loaded by SO_ID. Its first dtDocumentCounts row decides below
                ' whether a bill can still be created.
                Dim oSO As New FIN_SellerOrder(iSOID)

                Dim oForm As New frm_BASE_ChoseFORM(True)

                Dim sCurrentClmnValue As String = GetValueString(e.Cell.Row, "")

                oForm.StartPosition = FormStartPosition.Manual
                ' Places the menu so that its right edge sits at the cursor and it opens to the
                ' left and downward.
                oForm.Location = New Point(Cursor.Position.X - oForm.Width, Cursor.Position.Y)

                ' LoadPredlosci_DB(2) adds template entries next to the numbered options. A chosen
                ' template is detected through Option_Predlozak_ID and handled before OptionChosed
                ' is examined.
                oForm.LoadPredlosci_DB(2)
                oForm.ADD_OPTION(4, "Izmjeni status", 0)

                ' For example, an order whose BILL_COUNT_NO_AVANS is 0 offers option 1, while one
                ' with a count of 1 or more does not.
                Dim iBILL_COUNT_NO_AVANS As Integer = GetValue(oSO.dtDocumentCounts.Rows(0), "BILL_COUNT_NO_AVANS")
                If iBILL_COUNT_NO_AVANS = 0 Then

                    oForm.ADD_OPTION(1, "Kreiraj račun", 0)
                End If

                Dim iRCPT_ID As Integer = GetValue(grdItems.ActiveRow, "RCPT_ID")

                ' Options 6 and 61/62 need opposite RCPT_ID conditions (0 versus greater than 0),
                ' so a row never offers both. A negative RCPT_ID offers neither.
                If G_Postavke_DB.FIN_HAVE_HZZO_RECEPTI And iRCPT_ID = 0 Then

                    oForm.ADD_OPTION(6, "Novi recept", 0)

                End If


                If G_Postavke_DB.FIN_HAVE_HZZO_RECEPTI And iRCPT_ID > 0 Then

                    oForm.ADD_OPTION(61, "RECEPT- Ispis računa HZZO-a na potvrdu", 0)
                    oForm.ADD_OPTION(62, "RECEPT- Ispis računa za HZZO", 0)

                End If

                oForm.ADD_OPTION(99, "Odustani", 0)

                If oForm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    ' Option 99 exits before the template check, so cancelling never runs a
                    ' template.
                    If oForm.OptionChosed = 99 Then Exit Sub

                    If oForm.Option_Predlozak_ID > 0 Then

                        Dim oPRDLZK As New cls_Predlozak(oForm.Option_Predlozak_ID)

                        Dim sPrToPath As String = ""
                        ' The order's document folder is the output location for RDLC printing and
                        ' the destination folder for copied file templates.
                        Dim sFromPath As String = oSO.GetDocumentPath

                        ' RDLC templates are rendered through the report viewer. Any other
                        ' template file is copied into the order's folder and opened.
                        If oPRDLZK.IS_RDLC Then

                            m_frmRep = New frm_Report
                            ' The report is shown modally first. After it closes, an existing file
                            ' at the report's DisplayName only produces a notice; otherwise
                            ' PrintReport runs with mode 0 into the order folder.
                            If m_frmRep.ISPIS_Predlozak_SO(m_frmRep.rptViewer.LocalReport, oSO, oPRDLZK.PATH) Then

                                m_frmRep.ShowDialog()

                                If File.Exists(m_frmRep.rptViewer.LocalReport.DisplayName) Then
                                    MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else
                                    Dim obr As New BASE_PrintReport
                                    obr.PrintReport(m_frmRep.rptViewer.LocalReport, 0, sFromPath, "")

                                End If

                            End If

                        Else


                            Try

                                ' An empty folder path means no storage path is configured. The
                                ' user is offered the finance administration form instead of a
                                ' copy.
                                If sFromPath <> "" Then

                                    If sFromPath <> "" Then
                                        Dim oFile As frm_Base_DocumentLista
                                        oFile = New frm_Base_DocumentLista(sFromPath, True, True, False)

                                        Dim oFinfo As New FileInfo(oPRDLZK.PATH)
                                        Dim sFileName As String = oFinfo.Name
                                        Dim sExtension As String = oFinfo.Extension
                                        Dim sMainFileName As String = sFileName.Substring(0, sFileName.Length - sExtension.Length)

                                        ' The target keeps the template's file name inside the
                                        ' order folder, e.g. folder F and template T.docx give
                                        ' F\T.docx.
                                        sPrToPath = sFromPath & "\" & sFileName
                                        ' An existing file is kept: the message informs the user
                                        ' and the copy below is skipped.
                                        If File.Exists(sPrToPath) Then
                                            MessageBox.Show("Datoteka već postoji u sistemu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        Else

                                        ' A result code of 1 means the copy succeeded. Any other
                                        ' code shows the returned message.
                                        Dim oRESCOPY As ResultStruct = mod_IO_Files.CopyFile(oPRDLZK.PATH, sPrToPath)
                                        If oRESCOPY.iCodeID <> 1 Then
                                            MessageBox.Show(oRESCOPY.sMessage, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        End If
                                        End If
                                    End If

                                    ' The file is opened with its shell-associated program whether
                                    ' it was just copied or already existed. If the copy failed
                                    ' and no file exists, nothing opens.
                                    If File.Exists(sPrToPath) Then

                                        Dim myProcess As New Process()

                                        Dim myProcessStartInfo As New ProcessStartInfo(sPrToPath)

                                        myProcessStartInfo.UseShellExecute = True
                                        myProcessStartInfo.WindowStyle = ProcessWindowStyle.Normal

                                        myProcess.StartInfo = myProcessStartInfo
                                        myProcess.Start()

                                    End If


                                Else
                                    If MessageBox.Show("Nije postavljena staza za spremanje naloga." & vbNewLine & "Želite li otvoriti formu za administraciju?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                                        Dim oFormAdm As New frm_ADMIN_SYSTEM_FINANCE_orig
                                        oFormAdm.RefreshData()
                                        oFormAdm.ShowDialog()
                                        oFormAdm.Dispose()

                                    End If

                                End If

                            Catch ex As Exception

                                MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)


                            End Try

                        End If

                        ' Runs after either template branch, including after an error caught in
                        ' the file branch. SO_StatusChange still checks rights and asks for
                        ' confirmation before applying the template's status.
                        If oPRDLZK.STATUS_ID > 0 Then SO_StatusChange(oSO, oPRDLZK.STATUS_ID)

                    Else

                        If oForm.OptionChosed = 1 Then

                            Try

                                ' Bill creation is gated in this order: closed year, licence
                                ' (either the Prodaja or the Maloprodaja module suffices), user
                                ' rights, then a confirmation if the order already has a bill.
                                If G_Postavke_DB.SYS_YEAR_CLOSED Then

                                    MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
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


                                If oSO.BILL_ID > 0 Then
                                    If MessageBox.Show("Iz naloga je već kreiran račun " & oSO.BILL_BROJ & "!" & vbNewLine & "Želite li ga nastaviti s odabranom opcijom ?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                                        Exit Sub
                                    End If
                                End If


                                ' Only when NewBill reports success is the list reloaded and the
                                ' same order row reselected.
                                If mod_Functions.NewBill(Nothing, oSO, Nothing, False, Nothing, Nothing, Nothing, Nothing, Nothing, 0) Then
                                    btnFind_Click(Nothing, Nothing)
                                    DRATATO.mod_Functions.GridRowSelect(Me.grdItems, oSO.ID, "SO_ID")
                                End If

                            Catch ex As Exception

                                SHOW_EXCEPTION_MESSAGE(ex.Message)

                            End Try


                        ElseIf oForm.OptionChosed = 4 Then

                            ' Passing 0 makes SO_StatusChange ask the user to pick the status from
                            ' a list.
                            SO_StatusChange(oSO, 0)

                        ElseIf oForm.OptionChosed = 6 Then 'novi recept

                            ' Recept creation checks the closed year, user rights and whether the
                            ' loaded order (not the grid row) already has a recept. It also needs
                            ' a configured tax group for aids.
                            Try

                                If G_Postavke_DB.SYS_YEAR_CLOSED Then

                                    MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub

                                End If

                                If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then

                                    MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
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

                                ' With no tax group set, the admin form is offered, but the method
                                ' exits either way, so the user must choose the option again after
                                ' configuring it.
                                If G_Postavke_DB.RCPT_POMAGALO_TAX_ID = 0 Then

                                    If MessageBox.Show("Nije postavljena pdv grupa za pomagala. Želite li otvoriti formu za administraciju", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

                                        Dim oAdm As New frm_Admin_SYSTEM_RECEPTI
                                        oAdm.RefreshData()
                                        oAdm.ShowDialog()
                                        oAdm.Dispose()

                                    End If

                                    Exit Sub

                                End If

                                Dim oFormR As New frm_Recept()
                                ' The recept form is put in mode 3 and prefilled from the order.
                                ' The grid is refreshed only when the form reports ISChanged.
                                oFormR.SetMode(3)
                                oFormR.LoadSO_Data(oSO)

                                oFormR.ShowDialog()
                                If oFormR.ISChanged Then

                                    btnFind_Click(Nothing, Nothing)
                                    DRATATO.mod_Functions.GridRowSelect(Me.grdItems, oSO.ID, "SO_ID")

                                End If

                                oFormR.Dispose()

                            Catch ex As Exception

                                SHOW_EXCEPTION_MESSAGE(ex.Message)

                            End Try


                        ElseIf oForm.OptionChosed = 61 Then

                            Try

                                ' Option 61 needs a recept that already has a bill. A zero
                                ' IZNOS_OSNOVNO exits without any message. Otherwise one report is
                                ' printed with mode 1 into the order's document folder.
                                Dim iRCPT_ID_Ispis As Integer = GetValue(grdItems.ActiveRow, "RCPT_ID")

                                Dim ORCPT As New FIN_Recept(iRCPT_ID_Ispis)

                                If ORCPT.BILL_ID <= 0 Then
                                    MessageBox.Show("Nije kreiran račun maloprodajni račun! ", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                If ORCPT.IZNOS_OSNOVNO = 0 Then
                                    Exit Sub
                                End If

                                'ispis računa za HZZO

                                Dim lrp As New LocalReport
                                Dim frm As New frm_Report
                                If frm.ISPIS_RECEPT_ISPIS_POLRDJINA(lrp, ORCPT) Then

                                    Dim obr As New BASE_PrintReport

                                    Dim sToPath As String = oSO.GetDocumentPath
                                    obr.PrintReport(lrp, 1, sToPath, "")

                                End If

                            Catch ex As Exception

                                SHOW_EXCEPTION_MESSAGE(ex.Message)

                            End Try


                        ElseIf oForm.OptionChosed = 62 Then
                            'ispisi maloprodajni racun za HZZO prema potvrdi


                            Try

                                ' Option 62 reads the recept again from the active row's RCPT_ID
                                ' and refuses it when no bill has been created for it.
                                Dim iRCPT_ID_Racun As Integer = GetValue(grdItems.ActiveRow, "RCPT_ID")

                                Dim ORCPT As New FIN_Recept(iRCPT_ID_Racun)

                                If ORCPT.BILL_ID <= 0 Then
                                    MessageBox.Show("Nije kreiran račun maloprodajni račun! ", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If

                                'preuzmi putanju iz SO-a
                                Dim sToPath As String = oSO.GetDocumentPath()


                                ' Up to two reports are printed, each with its own LocalReport:
                                ' one when IZNOS_OSNOVNO is nonzero and one when IZNOS_DOPUNSKO is
                                ' nonzero. For example, a nonzero basic amount with a zero
                                ' supplementary amount prints only the first; both zero prints
                                ' nothing and shows no message.
                                If ORCPT.IZNOS_OSNOVNO <> 0 Then
                                    'ispis računa za HZZO
                                    Dim lrp As New LocalReport
                                    Dim frm As New frm_Report
                                    If frm.ISPIS_RECEPT_RACUN_HZZO_OSNOVNO(lrp, ORCPT) Then

                                        Dim obr As New BASE_PrintReport
                                        obr.PrintReport(lrp, 1, sToPath, "")

                                    End If
                                End If


                                If ORCPT.IZNOS_DOPUNSKO <> 0 Then
                                    'ispis računa za dopunsko
                                    Dim lrp As New LocalReport
                                    Dim frm As New frm_Report
                                    If frm.ISPIS_RECEPT_RACUN_HZZO_DOPUNSKO(lrp, ORCPT) Then

                                        Dim obr As New BASE_PrintReport
                                        obr.PrintReport(lrp, 1, sToPath, "")

                                    End If
                                End If


                            Catch ex As Exception

                                SHOW_EXCEPTION_MESSAGE(ex.Message)

                            End Try


                        End If

                    End If
                End If


            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Changes the order's status after checking USR_CAN_ADMINISTRATE_SO. With iNewStatusID 0 the
    ''' status is picked from a list; otherwise its name is looked up by ID. The change is applied
    ''' only for a nonzero, different status that the user confirms. STATUS_ID is set on the passed
    ''' object before UpdateStatus saves it, and the grid is then reloaded and the row reselected.
    ''' </summary>
    Sub SO_StatusChange(ByRef oSO As FIN_SellerOrder, Optional iNewStatusID As Integer = 0)
        Try

            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_SO Then

                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub

            End If

            Dim iSOS_ID As Integer
            Dim sSOS_NAZIV As String = ""

            If iNewStatusID = 0 Then


                Dim oFormChoose As New frm_FIN_SellerOrderStatusLista(True, True)

                If oFormChoose.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    ' Cancelling the picker or having no active row leaves iSOS_ID at 0, so
                    ' nothing changes below.
                    If oFormChoose.grdItems.ActiveRow IsNot Nothing Then

                        sSOS_NAZIV = GetValue(oFormChoose.grdItems.ActiveRow, "SOS_NAZIV")
                        iSOS_ID = GetValue(oFormChoose.grdItems.ActiveRow, "SOS_ID")
                    End If

                End If
                oFormChoose.Dispose()
            Else

                iSOS_ID = iNewStatusID

                sSOS_NAZIV = Get_SO_StatusByID(iNewStatusID)
                ' An ID with no matching status name is reset to 0, which skips the change.
                If sSOS_NAZIV = "" Then
                    iSOS_ID = 0
                End If

            End If

            If iSOS_ID <> 0 Then

                If oSO.STATUS_ID <> iSOS_ID Then

                    ' The prompt shows the current status name from the order and the name of the
                    ' new status.
                    If MessageBox.Show("Želite li promjeniti status predmeta iz '" & oSO.STATUS & "' u '" & sSOS_NAZIV & "' ?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                        oSO.STATUS_ID = iSOS_ID

                        Try

                            oSO.UpdateStatus()

                            btnFind_Click(Nothing, Nothing)
                            DRATATO.mod_Functions.GridRowSelect(Me.grdItems, oSO.ID, "SO_ID")

                        Catch ex As Exception

                            SHOW_EXCEPTION_MESSAGE(ex.Message)

                        End Try

                    End If
                End If

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class
