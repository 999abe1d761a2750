' Event handlers of the service order form for choosing the order's vehicle, picking work
' descriptions, saving the order as a PDF and adding, editing or flagging order lines. Choosing a
' vehicle writes the vehicle, its owner and its engine code into m_Nalog, and btnAdd later uses
' that engine code to narrow its article search. The PDF is saved by bwFileSave off the UI thread;
' when it finishes, CheckIfSaved runs on its own thread and colours btnSaveSN green or red
' depending on whether a dated PDF exists for the vehicle. Line handlers write either to
' m_dtDataSource or to the active grdStavke row and set ISChanged, and deletion only flags rows
' through the DELETED column. Adding, editing and deleting are refused for an order that already
' has a bill, unless the local setting SER_CAN_BILLED_NALOG_CHANGE is True.
Imports DRATATO

Partial Public Class frm_SER_ServisniNalog_AUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the vehicle list filtered by the order's current company and contact. When a vehicle
    ''' is picked, the vehicle replaces both the order's labels and its owner IDs.
    ''' </summary>
    Private Sub btnListVozila_Click(sender As Object, e As EventArgs) Handles btnListVozila.Click
        Try
            Dim m_FILTER As New BASE_FILTER()
            m_FILTER.CompanyID = m_Nalog.COMPANY_ID
            m_FILTER.ContactID = m_Nalog.CONTACT_ID
            m_FILTER.CompanyName = m_Nalog.COMPANY_NAME
            m_FILTER.ContactName = m_Nalog.CONTACT_NAME
            Dim FRM As New frm_SER_VozilaLista(m_FILTER, True)
            If FRM.ShowDialog = Windows.Forms.DialogResult.OK Then
                If FRM.CHOSED_ID > 0 Then
                    Dim VOZILO As New cls_Vozilo(FRM.CHOSED_ID)
                    ' The label falls back to brand and model when the vehicle has no
                    ' registration. For example, a blank REGISTRACIJA with MARKA "X" and MODEL "Y"
                    ' shows "X - Y".
                    If VOZILO.REGISTRACIJA.Trim = "" Then
                        lblPredmetServisa.Text = VOZILO.MARKA & " - " & VOZILO.MODEL
                    Else
                        lblPredmetServisa.Text = VOZILO.REGISTRACIJA & " - " & VOZILO.MODEL
                    End If

                    txtVoziloModel.Text = VOZILO.MODEL
                    txtVoziloSasija.Text = VOZILO.SASIJA
                    lblCompany.Text = VOZILO.COMPANY_NAME
                    lblContact.Text = VOZILO.CONTACT_NAME

                    m_Nalog.VOZILO_ID = FRM.CHOSED_ID
                    ' The order's company and contact are overwritten with the vehicle's owner, so
                    ' the pick can move the order to a different customer than the one used in the
                    ' filter.
                    m_Nalog.COMPANY_ID = VOZILO.VLASNIK_COMPANY_ID
                    m_Nalog.CONTACT_ID = VOZILO.VLASNIK_CONTACT_ID

                    ' The engine code is kept on the order because btnAdd_Click passes it to the
                    ' item dialogs as a search filter.
                    m_Nalog.VOZILO_MOTOR_KODNA_OZNAKA = VOZILO.MOTOR_KODNA_OZNAKA

                    SetPredmetServisaEditGUI()
                    ' A vehicle and an equipment link are not kept together here: picking a
                    ' vehicle clears the equipment ID, its name and its label.
                    m_Nalog.EQUIPMENT_ID = Nothing
                    m_Nalog.EQUIPMENT_NAME = ""
                    lblOprema.Text = ""
                End If
            End If
            ' Dispose is skipped if an exception is raised earlier in the block, because it sits
            ' inside the Try rather than in a Finally.
            FRM.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clicking the subject label opens the linked vehicle, and does nothing when VOZILO_ID is 0 or
    ''' less. Any error is swallowed silently.
    ''' </summary>
    Private Sub txtVoziloRegistracija_Click(sender As Object, e As EventArgs) Handles lblPredmetServisa.Click
        Try
            If m_Nalog.VOZILO_ID > 0 Then
                ShowVozilo(m_Nalog.VOZILO_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs CheckIfSaved on a new background thread so that the file-system check does not block
    ''' the UI. Because IsBackground is True, the thread does not keep the process alive on exit.
    ''' Start-up errors are swallowed.
    ''' </summary>
    Public Sub SetIfSN_SavedThread()
        Try
            Dim t = New Threading.Thread(AddressOf CheckIfSaved)
            t.IsBackground = True
            t.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs off the UI thread. It builds the expected path from SER_VOZILA_PATH, then the VOZILO_ID
    ''' subfolder, then "SN_" followed by DATE_PRIJEM formatted as "_yyyy_MM_dd", so the name has
    ''' two underscores after SN. The button image is set from that path. Nothing happens when no
    ''' path is configured, and all errors are swallowed.
    ''' </summary>
    Public Sub CheckIfSaved()
        Try
            If G_Postavke_DB.SER_VOZILA_PATH.Trim <> "" Then
                Dim sFile As String = G_Postavke_DB.SER_VOZILA_PATH + "/" + m_Nalog.VOZILO_ID.ToString + "/SN_" + m_Nalog.DATE_PRIJEM.ToString("_yyyy_MM_dd") + ".pdf"
                Dim imgSaved As System.Drawing.Image = If(System.IO.File.Exists(sFile), My.Resources.LGH_GREEN, My.Resources.LGH_RED)
                ' The image must be set on the thread that owns the button. When the check runs on
                ' the worker thread, Invoke marshals the assignment back to the UI thread; a
                ' direct call from the UI thread sets it in place.
                If btnSaveSN.InvokeRequired Then
                    btnSaveSN.Invoke(New Windows.Forms.MethodInvoker(Sub() btnSaveSN.Appearance.Image = imgSaved))
                Else
                    btnSaveSN.Appearance.Image = imgSaved
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Writes the order PDF into a subfolder named after VOZILO_ID. Nothing happens without a
    ''' linked vehicle or a configured path. An error is passed on to RunWorkerCompleted, which
    ''' shows it.
    ''' </summary>
    Private Sub bwFileSave_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwFileSave.DoWork
        Try
            If m_Nalog.VOZILO_ID > 0 Then
                If G_Postavke_DB.SER_VOZILA_PATH.Trim <> "" Then
                    Dim m_PrintReport As New BASE_PrintReport
                    ' The configured root folder must already exist. Only the per-vehicle
                    ' subfolder is created, and CreateDirectory leaves an existing folder
                    ' untouched.
                    If System.IO.Directory.Exists(G_Postavke_DB.SER_VOZILA_PATH) Then
                        Dim DIR As String = G_Postavke_DB.SER_VOZILA_PATH + "/" + m_Nalog.VOZILO_ID.ToString
                        System.IO.Directory.CreateDirectory(DIR)
                        Dim LRS As New Microsoft.Reporting.WinForms.LocalReport
                        Dim FRM_Report As New frm_Report
                        ' The report is written only when SER_ISPIS_ServisniNalog returns True
                        ' after filling LRS from m_Nalog. The file name is taken from the report's
                        ' DisplayName.
                        If FRM_Report.SER_ISPIS_ServisniNalog(LRS, m_Nalog) Then
                            Dim sFile As String = DIR & "\" & LRS.DisplayName & ".PDF"
                            ' An existing file with the same name is removed before saving. A
                            ' failure to delete is reported, but the save still goes ahead.
                            If System.IO.File.Exists(sFile) Then
                                Try
                                    mod_FileDelete(sFile)
                                Catch ex As Exception
                                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                                End Try
                            End If
                            Dim m_PrintReport_ As New BASE_PrintReport
                            m_PrintReport.Save(LRS, 1, DIR, False)
                        End If
                        ' The report form and LocalReport are disposed only on the normal path. An
                        ' exception skips these calls and goes straight to the rethrow.
                        FRM_Report.Dispose()
                        LRS.Dispose()
                    End If
                End If
            End If
        Catch ex As Exception
            ' The bare Throw keeps the original stack trace. BackgroundWorker catches the
            ' exception and hands it to RunWorkerCompleted through e.Error.
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' How work descriptions are picked depends on SER_OPIS_OPTION. Option 0 uses a modal item list
    ''' and appends the chosen CHOSED_OPIS; any other value uses the m_FRM_LIST_RADNJE field, whose
    ''' ItemChosed event can append items while its dialog is still open.
    ''' </summary>
    Private Sub btnListRadnje_Click(sender As Object, e As EventArgs) Handles btnListRadnje.Click
        If G_Postavke_DB.SER_OPIS_OPTION = 0 Then
            Try
                ' In mode 2 the list opens with False as its first argument and its result is
                ' ignored, so txtOpisKvara is not changed.
                If m_mode <> 2 Then
                    Dim FRM_LIST_RADNJE As New frm_ITEM_LIST(True, 51, True, 850, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
                    If FRM_LIST_RADNJE.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        If FRM_LIST_RADNJE.CHOSED_ID > 0 Then
                            ' The text is appended on a new line and then trimmed, which drops the
                            ' leading line break when the box was empty. For example, "" plus the
                            ' choice "A" ends up as "A".
                            txtOpisKvara.Text = txtOpisKvara.Text & vbNewLine & FRM_LIST_RADNJE.CHOSED_OPIS
                            txtOpisKvara.Text = txtOpisKvara.Text.Trim
                        End If
                    End If
                    FRM_LIST_RADNJE.Dispose()
                Else
                    Dim FRM_LIST_RADNJE As New frm_ITEM_LIST(False, 51, True, 850, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
                    FRM_LIST_RADNJE.ShowDialog()
                    FRM_LIST_RADNJE.Dispose()
                End If

            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        Else

            Try
                ' The list is stored in a WithEvents field so that m_FRM_LIST_RADNJE_ItemChosed
                ' receives its ItemChosed events.
                m_FRM_LIST_RADNJE = New frm_ITEM_LIST(False, 2, True, 700, 1, 0, False, False, Nothing, Nothing, "", False, "", False, False)
                If m_FRM_LIST_RADNJE.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If m_FRM_LIST_RADNJE.CHOSED_ID > 0 Then
                        ' Unlike the option 0 branch, this append is not trimmed afterwards.
                        txtOpisKvara.Text = txtOpisKvara.Text & vbNewLine & m_FRM_LIST_RADNJE.CHOSED_NAME
                    End If
                End If
                m_FRM_LIST_RADNJE.Dispose()
            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Appends each name raised by the open list and trims the result, so the first name added to
    ''' an empty box has no leading line break. Errors are swallowed.
    ''' </summary>
    Private Sub m_FRM_LIST_RADNJE_ItemChosed(sNaziv As String) Handles m_FRM_LIST_RADNJE.ItemChosed
        Try
            txtOpisKvara.Text = (txtOpisKvara.Text & vbNewLine & sNaziv).Trim
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Assigning a new worker to the WithEvents field moves the Handles bindings onto it, so DoWork
    ''' and RunWorkerCompleted still fire. A click during a running save is ignored.
    ''' </summary>
    Private Sub btnSaveSN_Click(sender As Object, e As EventArgs) Handles btnSaveSN.Click
        Try
            If bwFileSave IsNot Nothing AndAlso bwFileSave.IsBusy Then Exit Sub
            bwFileSave = New System.ComponentModel.BackgroundWorker()
            bwFileSave.RunWorkerAsync()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the UI thread after DoWork ends. It reports any error, then refreshes the saved
    ''' indicator whether or not the save succeeded.
    ''' </summary>
    Private Sub bwFileSave_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileSave.RunWorkerCompleted
        If e.Error IsNot Nothing Then SHOW_EXCEPTION_MESSAGE(e.Error.Message)
        SetIfSN_SavedThread()
    End Sub
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Try


            ' An order with BILL_ID above 0 is locked against line changes unless the local
            ' setting allows them. btnDetail and btnDelete apply the same check.
            If m_Nalog.BILL_ID > 0 And G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE = False Then
                MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim sSEARCH_MODEL_CODE As String = ""
            ' The engine code is used as the article search filter only when
            ' SER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR is on and the order has a code. Otherwise an
            ' empty string is passed.
            If G_Postavke_DB.SER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR = True And m_Nalog.VOZILO_MOTOR_KODNA_OZNAKA <> "" Then
                sSEARCH_MODEL_CODE = m_Nalog.VOZILO_MOTOR_KODNA_OZNAKA
            End If

            ' The storage type selects the dialog: 2 opens the MPC item dialog, 1 opens the VPC
            ' dialog, and 0 offers to open the service settings. Any other value does nothing.
            If m_SKLADISTE_TIP = 2 Then
                Dim FRM As New frm_SER_NALOG_ITEM_MPC(m_Nalog, G_Postavke_LOCAL.Show_OPIS, 1, sSEARCH_MODEL_CODE)
                FRM.SetMode(3)
                FRM.ShowDialog()
                If FRM.ISChanged = True Then
                    ' An article already on the order needs confirmation. Answering No disposes
                    ' the dialog and adds no row.
                    If ArticalAlreadyExists(FRM.m_Imput_SN.ArticleID) = True Then
                        If MessageBox.Show("Artikal je već unesen u nalog! Želite li nastaviti s unosom?", "Upit", MessageBoxButtons.YesNo) = DialogResult.No Then
                            FRM.Dispose()
                            Exit Sub
                        End If
                    End If

                    ISChanged = True
                    Dim ROW As DataRow
                    ' Calling Rows.Add with no values appends an empty row to the table and
                    ' returns it. The columns are then filled one by one on the row that is
                    ' already in the table.
                    ROW = m_dtDataSource.Rows.Add


                    ROW.Item("ID") = 0
                    ROW.Item("NAZIV") = FRM.m_Imput_SN.ARTIKAL
                    ROW.Item("OPIS") = FRM.m_Imput_SN.ARTIKAL_OPIS
                    ROW.Item("ARTIKAL_ID") = FRM.m_Imput_SN.ArticleID
                    ROW.Item("PDV_ID") = FRM.m_Imput_SN.TAXES_ID
                    ROW.Item("CODE") = FRM.m_Imput_SN.SIFRA
                    ROW.Item("QUANTITY") = FRM.m_Imput_SN.COUNT
                    ROW.Item("RABAT") = FRM.m_Imput_SN.DISCOUNT
                    ROW.Item("JED_MJERE") = FRM.m_Imput_SN.ARTIKAL_MJERA

                    ROW.Item("DESCRIPTION_ADDITIONAL") = FRM.m_Imput_SN.ARTIKAL_OPIS2

                    ' Rows are never removed here. Deletion sets DELETED to True, so a new row
                    ' starts with False.
                    ROW.Item("DELETED") = False
                    ROW.Item("DELETE") = "BRIŠI"


                    ROW.Item("MPC") = FRM.m_Imput_SN.MPC
                    ROW.Item("MPC_RABAT") = FRM.m_Imput_SN.MPC_WITH_DISCOUNT
                    ' TOTAL_MPC is stored unrounded with 0.0001 added. For example,
                    ' MPC_WITH_DISCOUNT 12.5 and COUNT 2 give 25.0001. The edit path in btnDetail
                    ' rounds the same total to 2 decimals instead.
                    ROW.Item("TOTAL_MPC") = FRM.m_Imput_SN.MPC_WITH_DISCOUNT * FRM.m_Imput_SN.COUNT + 0.0001

                    ROW.Item("PRICE") = FRM.m_Imput_SN.PRICE
                    ' PRICE_RABAT applies DISCOUNT as a percentage, and TOTAL_VPC multiplies it by
                    ' COUNT and rounds to 2 decimals. For example, PRICE 100, DISCOUNT 15 and
                    ' COUNT 3 give 85 and 255.00.
                    ROW.Item("PRICE_RABAT") = FRM.m_Imput_SN.PRICE * (1 - FRM.m_Imput_SN.DISCOUNT / 100)
                    ROW.Item("TOTAL_VPC") = RoundDecimal(FRM.m_Imput_SN.COUNT * ROW.Item("PRICE_RABAT"), 2)
                    ROW.Item("PDV") = FRM.m_Imput_SN.TAX_value
                    ROW.Item("PDV_ID") = FRM.m_Imput_SN.TAXES_ID

                    ROW.Item("USER_ASIGNED_ID") = FRM.m_Imput_SN.USER_ID
                    ROW.Item("USER_ASIGNED") = FRM.m_Imput_SN.USER

                    ROW.Item("IS_USLUGA") = FRM.m_Imput_SN.ARTICAL_IS_USLUGA
                    ROW.Item("SNA_IS_DODATNO") = FRM.m_Imput_SN.IS_DODATNO

                    ' Activates the grid's last row and scrolls it to the top of the view. The VPC
                    ' branch below does not scroll.
                    grdStavke.Rows(grdStavke.Rows.Count - 1).Activate()
                    grdStavke.ActiveRowScrollRegion.FirstRow = grdStavke.ActiveRow


                    Me.ActiveControl = grdStavke
                End If
                FRM.Dispose()
            ElseIf m_SKLADISTE_TIP = 1 Then
                Dim FRM As New frm_SER_NALOG_ITEM_VPC(m_Nalog, sSEARCH_MODEL_CODE)
                FRM.SetMode(3)
                FRM.ShowDialog()
                If FRM.ISChanged = True Then

                    If ArticalAlreadyExists(FRM.m_Imput_SN.ArticleID) = True Then
                        If MessageBox.Show("Artikal je već unesen u nalog! Želite li nastaviti s unosom?", "Upit", MessageBoxButtons.YesNo) = DialogResult.No Then
                            FRM.Dispose()
                            Exit Sub
                        End If
                    End If


                    ISChanged = True
                    Dim ROW As DataRow
                    ROW = m_dtDataSource.Rows.Add

                    ROW.Item("ID") = 0
                    ROW.Item("NAZIV") = FRM.m_Imput_SN.ARTIKAL
                    ROW.Item("OPIS") = FRM.m_Imput_SN.ARTIKAL_OPIS
                    ROW.Item("ARTIKAL_ID") = FRM.m_Imput_SN.ArticleID
                    ROW.Item("PDV_ID") = FRM.m_Imput_SN.TAXES_ID
                    ROW.Item("CODE") = FRM.m_Imput_SN.SIFRA
                    ROW.Item("QUANTITY") = FRM.m_Imput_SN.COUNT
                    ROW.Item("RABAT") = FRM.m_Imput_SN.DISCOUNT
                    ROW.Item("JED_MJERE") = FRM.m_Imput_SN.ARTIKAL_MJERA

                    ROW.Item("DESCRIPTION_ADDITIONAL") = FRM.m_Imput_SN.ARTIKAL_OPIS2

                    ROW.Item("DELETED") = False
                    ROW.Item("DELETE") = "BRIŠI"


                    ROW.Item("MPC") = FRM.m_Imput_SN.MPC
                    ROW.Item("MPC_RABAT") = FRM.m_Imput_SN.MPC_WITH_DISCOUNT
                    ROW.Item("TOTAL_MPC") = FRM.m_Imput_SN.MPC_WITH_DISCOUNT * FRM.m_Imput_SN.COUNT + 0.0001

                    ROW.Item("PRICE") = FRM.m_Imput_SN.PRICE
                    ROW.Item("PRICE_RABAT") = FRM.m_Imput_SN.PRICE * (1 - FRM.m_Imput_SN.DISCOUNT / 100)
                    ROW.Item("TOTAL_VPC") = RoundDecimal(FRM.m_Imput_SN.COUNT * ROW.Item("PRICE_RABAT"), 2)
                    ROW.Item("PDV") = FRM.m_Imput_SN.TAX_value
                    ROW.Item("PDV_ID") = FRM.m_Imput_SN.TAXES_ID

                    ROW.Item("USER_ASIGNED_ID") = FRM.m_Imput_SN.USER_ID
                    ROW.Item("USER_ASIGNED") = FRM.m_Imput_SN.USER

                    ROW.Item("IS_USLUGA") = FRM.m_Imput_SN.ARTICAL_IS_USLUGA
                    ROW.Item("SNA_IS_DODATNO") = FRM.m_Imput_SN.IS_DODATNO

                    Me.ActiveControl = grdStavke
                End If
                FRM.Dispose()
            ElseIf m_SKLADISTE_TIP = 0 Then
                Dim msgRES As DialogResult = MessageBox.Show("Nije postavljeno skladište za servis. Želite li postaviti potrebnu opciju?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If msgRES = Windows.Forms.DialogResult.Yes Then
                    Dim FFF As New frm_Admin_SYSTEM_SERVIS
                    FFF.RefreshData()
                    FFF.ShowDialog()
                    FFF.Dispose()

                    ' After the settings dialog closes, the storage type is read again from
                    ' SER_SKLADISTE_ID, so the next click can take the MPC or VPC branch.
                    m_SKLADISTE_TIP = GetSkladisteTypeBySklad_ID(G_Postavke_DB.SER_SKLADISTE_ID)
                End If
            End If

        Catch ex As Exception
            ' Errors are shown as an information box instead of through SHOW_EXCEPTION_MESSAGE.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the item dialog preloaded from the active grid row and writes the changes straight
    ''' into that row's cells, not into m_dtDataSource. Nothing happens without an active row. In
    ''' mode 2 only a hint is shown.
    ''' </summary>
    Private Sub btnDetail_Click_1(sender As Object, e As EventArgs) Handles btnDetail.Click
        Try
            If grdStavke.ActiveRow IsNot Nothing Then
                If m_Nalog.BILL_ID > 0 And G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE = False Then
                    MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                If m_mode = 2 Then
                    MessageBox.Show("Za izmjenu stavkle kliknite na 'Izmjeni'!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ' The line item object is built from the active grid row so that LoadData can
                    ' fill the dialog with the row's current values.
                    Dim NalogItem As New SER_NalogArticleItem(grdStavke.ActiveRow)

                    If m_SKLADISTE_TIP = 2 Then
                        ' An empty search model code is passed, so editing does not filter
                        ' articles by engine code. The duplicate-article check is also not made on
                        ' edit.
                        Dim FRM As New frm_SER_NALOG_ITEM_MPC(m_Nalog, G_Postavke_LOCAL.Show_OPIS, 1, "")
                        FRM.LoadData(NalogItem)
                        FRM.ShowDialog()
                        If FRM.ISChanged = True Then
                            ISChanged = True
                            ISChanged = True
                            Dim ROW = grdStavke.ActiveRow

                            ROW.Cells("NAZIV").Value = FRM.m_Imput_SN.ARTIKAL
                            ROW.Cells("OPIS").Value = FRM.m_Imput_SN.ARTIKAL_OPIS
                            ROW.Cells("ARTIKAL_ID").Value = FRM.m_Imput_SN.ArticleID
                            ROW.Cells("PDV_ID").Value = FRM.m_Imput_SN.TAXES_ID
                            ROW.Cells("CODE").Value = FRM.m_Imput_SN.SIFRA
                            ROW.Cells("QUANTITY").Value = FRM.m_Imput_SN.COUNT
                            ROW.Cells("RABAT").Value = FRM.m_Imput_SN.DISCOUNT
                            ROW.Cells("JED_MJERE").Value = FRM.m_Imput_SN.ARTIKAL_MJERA

                            ROW.Cells("DESCRIPTION_ADDITIONAL").Value = FRM.m_Imput_SN.ARTIKAL_OPIS2

                            ROW.Cells("DELETED").Value = False
                            ROW.Cells("DELETE").Value = "BRIŠI"


                            ROW.Cells("MPC").Value = FRM.m_Imput_SN.MPC
                            ROW.Cells("MPC_RABAT").Value = FRM.m_Imput_SN.MPC_WITH_DISCOUNT
                            ' On edit, TOTAL_MPC is rounded to 2 decimals. For example,
                            ' MPC_WITH_DISCOUNT 12.345 and COUNT 2 give 24.69.
                            ROW.Cells("TOTAL_MPC").Value = RoundDecimal(FRM.m_Imput_SN.MPC_WITH_DISCOUNT * FRM.m_Imput_SN.COUNT, 2)

                            ROW.Cells("PRICE").Value = FRM.m_Imput_SN.PRICE
                            ROW.Cells("PRICE_RABAT").Value = FRM.m_Imput_SN.PRICE * (1 - FRM.m_Imput_SN.DISCOUNT / 100)
                            ' TOTAL_VPC reads back the PRICE_RABAT cell value just set, so the two
                            ' cells stay consistent.
                            ROW.Cells("TOTAL_VPC").Value = RoundDecimal(FRM.m_Imput_SN.COUNT * ROW.Cells("PRICE_RABAT").Value, 2)
                            ROW.Cells("PDV").Value = FRM.m_Imput_SN.TAX_value
                            ROW.Cells("PDV_ID").Value = FRM.m_Imput_SN.TAXES_ID

                            ROW.Cells("USER_ASIGNED_ID").Value = FRM.m_Imput_SN.USER_ID
                            ROW.Cells("USER_ASIGNED").Value = FRM.m_Imput_SN.USER
                            ROW.Cells("SNA_IS_DODATNO").Value = FRM.m_Imput_SN.IS_DODATNO
                            ROW.Cells("IS_USLUGA").Value = FRM.m_Imput_SN.ARTICAL_IS_USLUGA

                            Me.ActiveControl = grdStavke
                        End If
                        FRM.Dispose()
                    ElseIf m_SKLADISTE_TIP = 1 Then
                        Dim FRM As New frm_SER_NALOG_ITEM_VPC(m_Nalog, "")
                        FRM.LoadData(NalogItem)
                        FRM.ShowDialog()
                        If FRM.ISChanged = True Then
                            ISChanged = True
                            ISChanged = True
                            Dim ROW = grdStavke.ActiveRow

                            ROW.Cells("NAZIV").Value = FRM.m_Imput_SN.ARTIKAL
                            ROW.Cells("OPIS").Value = FRM.m_Imput_SN.ARTIKAL_OPIS
                            ROW.Cells("ARTIKAL_ID").Value = FRM.m_Imput_SN.ArticleID
                            ROW.Cells("PDV_ID").Value = FRM.m_Imput_SN.TAXES_ID
                            ROW.Cells("CODE").Value = FRM.m_Imput_SN.SIFRA
                            ROW.Cells("QUANTITY").Value = FRM.m_Imput_SN.COUNT
                            ROW.Cells("RABAT").Value = FRM.m_Imput_SN.DISCOUNT
                            ROW.Cells("JED_MJERE").Value = FRM.m_Imput_SN.ARTIKAL_MJERA

                            ROW.Cells("DESCRIPTION_ADDITIONAL").Value = FRM.m_Imput_SN.ARTIKAL_OPIS2

                            ROW.Cells("DELETED").Value = False
                            ROW.Cells("DELETE").Value = "BRIŠI"


                            ROW.Cells("MPC").Value = FRM.m_Imput_SN.MPC
                            ROW.Cells("MPC_RABAT").Value = FRM.m_Imput_SN.MPC_WITH_DISCOUNT
                            ROW.Cells("TOTAL_MPC").Value = RoundDecimal(FRM.m_Imput_SN.MPC_WITH_DISCOUNT * FRM.m_Imput_SN.COUNT, 2)

                            ROW.Cells("PRICE").Value = FRM.m_Imput_SN.PRICE
                            ROW.Cells("PRICE_RABAT").Value = FRM.m_Imput_SN.PRICE * (1 - FRM.m_Imput_SN.DISCOUNT / 100)
                            ROW.Cells("TOTAL_VPC").Value = RoundDecimal(FRM.m_Imput_SN.COUNT * ROW.Cells("PRICE_RABAT").Value, 2)
                            ROW.Cells("PDV").Value = FRM.m_Imput_SN.TAX_value
                            ROW.Cells("PDV_ID").Value = FRM.m_Imput_SN.TAXES_ID

                            ROW.Cells("USER_ASIGNED_ID").Value = FRM.m_Imput_SN.USER_ID
                            ROW.Cells("USER_ASIGNED").Value = FRM.m_Imput_SN.USER
                            ROW.Cells("SNA_IS_DODATNO").Value = FRM.m_Imput_SN.IS_DODATNO
                            ROW.Cells("IS_USLUGA").Value = FRM.m_Imput_SN.ARTICAL_IS_USLUGA
                            Me.ActiveControl = grdStavke

                        End If
                        FRM.Dispose()
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Offers three options: delete the selected line, delete all lines, or cancel. Deletion only
    ''' sets DELETED to True on rows, so the flagged rows remain in m_dtDataSource.
    ''' </summary>
    Private Sub btnDelete_Click_1(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            If m_Nalog.BILL_ID > 0 And G_Postavke_LOCAL.SER_CAN_BILLED_NALOG_CHANGE = False Then
                MessageBox.Show("Nije dozvoljena administracija stavki naloga iz kojeg je izrađen račun!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim m_dlgCHOSE_DELETE_OPTION As New frm_BASE_ChoseFORM(True)
            m_dlgCHOSE_DELETE_OPTION.ADD_OPTION(1, "Brisanje odabrane stavke", 0)
            m_dlgCHOSE_DELETE_OPTION.ADD_OPTION(2, "Brisanje svih stavki", 0)
            m_dlgCHOSE_DELETE_OPTION.ADD_OPTION(3, "Odustani", 0)
            If m_dlgCHOSE_DELETE_OPTION.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Option 3 cancels. In mode 2 the choice is also dropped after the dialog, so no
                ' row is flagged in that mode.
                If m_dlgCHOSE_DELETE_OPTION.OptionChosed = 3 Then m_dlgCHOSE_DELETE_OPTION.Dispose() : Exit Sub
                If m_mode = 2 Then m_dlgCHOSE_DELETE_OPTION.Dispose() : Exit Sub

                If m_dlgCHOSE_DELETE_OPTION.OptionChosed = 1 Then
                    If grdStavke.ActiveRow IsNot Nothing Then
                        ' The flag is set on the active grid row's cell. UpdateData then commits
                        ' the grid edit to the bound data source.
                        grdStavke.ActiveRow.Cells("DELETED").Value = True
                        ISChanged = True
                        Me.ActiveControl = grdStavke

                        grdStavke.UpdateData()

                    End If
                ElseIf m_dlgCHOSE_DELETE_OPTION.OptionChosed = 2 Then
                    ' Option 2 flags every row in the data table directly, including rows added in
                    ' this session with ID 0.
                    For i As Integer = 0 To m_dtDataSource.Rows.Count - 1 Step 1
                        m_dtDataSource.Rows(i)("DELETED") = True
                    Next
                    ISChanged = True
                    Me.ActiveControl = grdStavke

                    grdStavke.UpdateData()

                End If
            End If
            ' The chooser is disposed here when the dialog is not confirmed with OK or the path
            ' completes; an exception skips this call.
            m_dlgCHOSE_DELETE_OPTION.Dispose()


        Catch ex As Exception
            ' The message is passed through GetErrorMessage before it is shown, unlike in the add
            ' and edit handlers.
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
End Class
