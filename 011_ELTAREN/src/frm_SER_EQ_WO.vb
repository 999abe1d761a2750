' Shows and edits one work order's header (intake date, note, type, main equipment) and the list
' of equipment attached to it. A caller either passes an existing order to LoadData, which opens
' it read-only (mode 2), or calls SetMode(3) to start a new one. Edit (mode 1) and Save move
' between these states: Save validates, copies the controls into m_Nalog, inserts or updates it,
' and reloads it. Equipment rows live in m_DT_Equipments and reach the grid through a DataView
' that hides rows flagged DELETED. BackgroundWorkers count the order's document files and save a
' rendered report to disk without blocking the UI.
Imports DRATATO
Imports DRATATO.BASE_User
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Language
Imports DRATATO.mod_GUI
Imports DRATATO.BASE_PrintReport

Public Class frm_SER_EQ_WO
    ''' <summary>
    ''' Form state read by most handlers. 1 is editing an existing order, 2 is read-only viewing and
    ''' 3 is a new order. SetMode is the only writer.
    ''' </summary>
    Private m_mode As Integer
    ''' <summary>
    ''' Set to True only while SetRow is filling a row. The reset sits after SetRow's Try block, so
    ''' it runs even when filling fails.
    ''' </summary>
    Private IsBussy As Boolean
    ''' <summary>
    ''' Raised after a save, an equipment deletion or a change made in a child dialog, so the caller
    ''' can tell after the form closes whether to refresh.
    ''' </summary>
    Public ISChanged As Boolean = False
    Private m_frmRep As frm_Report

    Private TotalAccount As Double
    Private nfi As System.Globalization.NumberFormatInfo
    ''' <summary>
    ''' The order being shown. LoadData and SetMode(3) replace it, and every handler reads and
    ''' writes its fields directly.
    ''' </summary>
    Public m_Nalog As SER_Nalog
    Private dTotal As Double
    Private dPDV As Double
    Private iDeleteResult As Integer
    Private WithEvents m_FRM_LIST_ARTICALS As frm_FIN_ArticleList
    Private WithEvents m_FRM_LIST_RADNJE As frm_ITEM_LIST
    Private m_Rezervacija As REZ_ResoutceRezervacija
    Private ART_LIST_SHOW_FIRST As Boolean = True
    ''' <summary>
    ''' InitializeComponent must run before LoadStaticStrings, because that method sets text on the
    ''' controls it creates. Any failure only shows a message, so construction never throws.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Try
            InitializeComponent()
            LoadStaticStrings()
            ' Storage type for the configured service storage ID, looked up once per form
            ' instance.
            m_SKLADISTE_TIP = GetSkladisteTypeBySklad_ID(G_Postavke_DB.SER_SKLADISTE_ID)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Read-only mode has nothing unsaved and closes without asking. In modes 1 and 3 any answer
    ''' other than OK cancels the close. After a save, LoadData puts the form back in mode 2, so
    ''' closing no longer asks.
    ''' </summary>
    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_mode = 2 Then Exit Sub
        Dim ANS As Double
        ANS = MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If ANS <> Windows.Forms.DialogResult.OK Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Applies the shared panel and title styling, then SetControls sets the date format.
    ''' </summary>
    Private Sub uctrlAccount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Application.DoEvents()
        ' Timing trace written to the console as minutes:seconds.fraction.
        Console.WriteLine(Now.ToString("mm:ss.ffff") & " LOAD1 ")
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan4.BackColor = Var_Color_PanelBackground
        BackColor = Var_Color_FormBackground
        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle1)
        SET_GUI_LABEL_LINK(lblEquipment_Main, False)
        SET_GUI_LABEL_VALUE(lblNalogType, False)
        SetControls()
    End Sub
    ''' <summary>
    ''' Tooltips are fixed text. Captions are resolved through SetControlStatic and
    ''' SetControlStaticText using the given keys, and button captions come from shared globals.
    ''' </summary>
    Public Sub LoadStaticStrings()
        Try
            Me.ttInfo.SetToolTip(btnEdit, "Izmjena naloga (F6)")
            Me.ttInfo.SetToolTip(btnSave, "Spremanje naloga (F9)")
            Me.ttInfo.SetToolTip(btnClose, "Zatvaranje naloga (Esc)")
            Me.ttInfo.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")
            lblTitle2.Text = SetControlStatic("Oprema", "SER_EQUIPMENT").ToUpper
            SetControlStaticText(lblTitle1, "BASE_OPIS")
            SetControlStaticText(statEquipmentMain, "SER_PREDMET")
            SetControlStaticText(btnDokumenti, "BASE_BTN_DOCUMENTS")
            SetControlStaticText(statServiceType, "BASE_TYPE")
            SetControlStaticText(statDate, "BASE_DATE")
            SetControlStaticText(btnRadnje, "SER_RADNJE")
            btnCancel.Text = var_BASE_BTN_CANCEL
            btnClose.Text = var_BASE_BTN_CLOSE
            btnEdit.Text = var_BASE_BTN_EDIT
            btnSave.Text = var_BASE_BTN_SAVE
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads every field from the given order and always leaves the form in read-only mode. Save
    ''' and RefreshData both end here, so this path must rebuild the view from scratch each time.
    ''' </summary>
    Public Sub LoadData(ByVal myOffer As SER_Nalog)
        Try
            Console.WriteLine(Now.ToString("mm:ss.ffff") & " LOAD DATA 1 ")
            ClearControls()
            'LOAD DEFAULT DATA
            m_Nalog = myOffer
            ' SetMode must run before the equipment rows are copied. On the first call it creates
            ' m_DT_Equipments, which would otherwise still be Nothing when Rows.Clear runs below.
            ' It also starts in mode 2, so the grid layout is built read-only.
            SetMode(2)
            ' Starts the background file count; its result reaches the Documents button later, in
            ' bwFileCount_RunWorkerCompleted.
            CheckFiles()
            lblTitle.Text = "Work order: " & m_Nalog.BROJNALOGA
            Me.Text = "ID: " & m_Nalog.ID.ToString
            lblNalogType.Text = m_Nalog.VRSTA
            dtDatePrijem.Value = CheckDate(m_Nalog.DATE_PRIJEM)
            txtNapomena.Text = m_Nalog.NAPOMENA

            lblEquipment_Main.Text = m_Nalog.EQUIPMENT_MAIN_NAME

            ' Uses the counts already held in m_Nalog.dtDocumentCounts; no new query is made here.
            DisplayDocumentsCountsOnButtons()
            ' Clearing first keeps a second LoadData on the same form from duplicating rows.
            m_DT_Equipments.Rows.Clear()
            If Not m_Nalog.dtEquipments Is Nothing Then
                Dim iRes As Integer
                For iRes = 0 To m_Nalog.dtEquipments.Rows.Count - 1
                    ' Each row has its own Try, so one bad source row only shows a message and the
                    ' remaining rows still load.
                    Try
                        Dim MyRow As DataRow = m_DT_Equipments.Rows.Add()
                        MyRow("SNE_EQ_ID") = m_Nalog.dtEquipments.Rows(iRes).Item("SNE_EQ_ID")
                        MyRow("SNE_SN_ID_U") = m_Nalog.dtEquipments.Rows(iRes).Item("SNE_SN_ID_U")
                        MyRow("EQUIPMENT_NAME") = m_Nalog.dtEquipments.Rows(iRes).Item("EQUIPMENT_NAME")
                        ' Rows that come from the stored order are flagged INSERTED True. Rows
                        ' added through btnAddMaterijal set only DELETED, so INSERTED stays DBNull
                        ' for them.
                        MyRow("DELETED") = False
                        MyRow("INSERTED") = True
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
                ' Commits any pending grid edit back to the bound view.
                grdItems.UpdateData()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the controls into m_Nalog and returns False to stop btnSave_Click before anything is
    ''' written. For a new order it first decides who is recorded as creator. The result starts as
    ''' True, so an exception outside the inner authentication block is shown but does not stop the
    ''' save.
    ''' </summary>
    Public Function SetData() As Boolean
        SetData = True
        Try
            If m_mode = 3 Then
                ' The fiscal configuration is loaded lazily, the first time it is needed.
                If varConfig_FISKALIZACIJA Is Nothing Then Init_Config_Fiskalizacija()
                ' When this setting is on, the creator must identify with a user code instead of
                ' defaulting to the logged-in user. Every failed branch returns False and leaves
                ' USR_ID_CREATED at the value SetMode(3) gave it.
                If varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE Then
                    Try
                        Dim HFM As New frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
                        If HFM.ShowDialog = DialogResult.OK Then
                            Dim FM As New DRATATO.frm_BASE_DB_Get
                            ' Looks up the user by the trimmed code with action 123; when isOK is
                            ' True, ResObj holds the BASE_User that was found.
                            FM.SetAction(123, HFM.CHOSED_VALUE.Trim)
                            FM.ShowDialog()
                            If FM.isOK = True Then
                                Dim mUser As BASE_User = FM.ResObj
                                If mUser.CanUserLogin Then
                                    If mUser.USR_IS_ACTIVE = True Then
                                        m_Nalog.USR_ID_CREATED = mUser.ID
                                    Else
                                        MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        SetData = False
                                    End If
                                Else
                                    MessageBox.Show("Neispravna šifra!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    SetData = False
                                End If
                            Else
                                MessageBox.Show(FM.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                SetData = False
                            End If
                            ' Only reached after the lookup dialog was shown, so the form is
                            ' disposed on each of the three outcomes above.
                            FM.Dispose()
                        Else
                            SetData = False
                        End If
                    Catch
                        ' Any exception inside the prompt counts as failed authentication.
                        SetData = False
                    End Try
                Else
                    m_Nalog.USR_ID_CREATED = G_Korisnik_Logged.ID
                End If
            End If

            ' The header fields are written even when authentication failed, but btnSave_Click
            ' stops on False, so they are not persisted.
            m_Nalog.DATE_PRIJEM = CDate(dtDatePrijem.Value)
            m_Nalog.NAPOMENA = txtNapomena.Text

            ' Hands over the whole table reference, rows flagged DELETED included, because the
            ' grid only hides those rows from view.
            m_Nalog.dtImputEquipments = m_DT_Equipments

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Checks the fields in a fixed order and reports only the first one missing, moving focus to
    ''' the control that fixes it. For example, with a date set but no main equipment, the message
    ''' names statEquipmentMain and focus goes to its list button; the type is not checked until
    ''' equipment rows exist.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            ' Writes the picker's date into m_Nalog first, so the check sees the current value and
            ' not the loaded one.
            m_Nalog.DATE_PRIJEM = CDate(dtDatePrijem.Value)
            Dim IsOK As Boolean = True
            Dim sMessage As String = ""
            ' Date.MinValue is treated as an empty date.
            If m_Nalog.DATE_PRIJEM.Equals(Date.MinValue) Then
                sMessage = SetControlStatic("Unesite polje", "BASE_VALIDATE_ENTER", False) & " - " & statDate.Text
                dtDatePrijem.Focus()
                IsOK = False
            ElseIf m_Nalog.EQUIPMENT_MAIN_ID.Equals(Nothing) Then
                sMessage = SetControlStatic("Unesite polje", "BASE_VALIDATE_ENTER", False) & " - " & statEquipmentMain.Text
                btnListEquipmentMain.Focus()
                IsOK = False
            ElseIf grdItems.Rows.Count = 0 Then
                sMessage = SetControlStatic("Unesite polje", "BASE_VALIDATE_ENTER", False) & " - " & SetControlStatic("Oprema", "SER_EQUIPMENT", False)
                btnAddMaterijal.Focus()
                IsOK = False
            ElseIf m_Nalog.VRSTA_ID = 0 Then
                sMessage = SetControlStatic("Unesite polje", "BASE_VALIDATE_ENTER", False) & " - " & statServiceType.Text
                btnListNalogType.Focus()
                IsOK = False
            Else

            End If
            If IsOK = False And sMessage <> "" Then
                MessageBox.Show(sMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                SendKeys.Send("{ENTER}")
            End If
            ' An exception shows its message and returns False, so a save never goes ahead after a
            ' failed check.
            ValidateFields = IsOK
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns False when a final-status order still has goods rows that do not balance.
    ''' bCheckRobaRelised wins when both flags are set. Non-final statuses always pass. If the query
    ''' fails, an error box is shown and the result stays True.
    ''' </summary>
    Private Function CAN_CLOSE_NALOG(ByVal bCheckRobaFactured As Boolean, ByVal bCheckRobaRelised As Boolean) As Boolean
        CAN_CLOSE_NALOG = True
        Try
            ' Loads the order's current status by STATUS_ID; only a status with IS_FINAL set
            ' triggers the goods checks.
            Dim mStatus As New SER_Status(m_Nalog.STATUS_ID)
            If mStatus.IS_FINAL = True Then
                If bCheckRobaRelised Then
                    Dim FM As New frm_BASE_DB_Get
                    Dim FL As New BASE_FILTER
                    FL.SERVISNI_NALOG_ID = m_Nalog.ID
                    ' Action 1009 with a filter on this order returns the rows whose ODSTUPANJE
                    ' column is checked below.
                    FM.SetAction(1009, FL)
                    FM.ShowDialog()
                    If FM.isOK = True Then
                        Dim mDTr As DataTable = FM.ResObj
                        'RM_CHECK_NALOG_STATUSES' AKO IMA BAREM JEDNA RADNJA B NE POSTOJI STONSISTENTNO STANJE
                        Dim iRow As Integer
                        For iRow = 0 To mDTr.Rows.Count - 1
                            ' Any non-zero value blocks, in either direction. For example,
                            ' ODSTUPANJE of -1 returns False here, while the invoiced check below
                            ' would let it pass.
                            If Not (GetValue(mDTr.Rows(iRow), "ODSTUPANJE") = 0) Then
                                CAN_CLOSE_NALOG = False
                                Exit For
                            End If
                        Next
                    Else
                        MessageBox.Show(FM.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    FM.Dispose()

                ElseIf bCheckRobaFactured Then
                    Dim FM As New frm_BASE_DB_Get
                    Dim FL As New BASE_FILTER
                    FL.SERVISNI_NALOG_ID = m_Nalog.ID
                    ' Action 609 runs the invoiced-goods query for the same order.
                    FM.SetAction(609, FL)
                    FM.ShowDialog()
                    If FM.isOK = True Then
                        Dim mDTr As DataTable = FM.ResObj
                        'RM_CHECK_NALOG_STATUSES' AKO IMA BAREM JEDNA RADNJA B NE POSTOJI STONSISTENTNO STANJE
                        Dim iRow As Integer
                        For iRow = 0 To mDTr.Rows.Count - 1
                            ' Only a positive value blocks in this branch.
                            If GetValue(mDTr.Rows(iRow), "ODSTUPANJE") > 0 Then
                                CAN_CLOSE_NALOG = False
                                Exit For
                            End If
                        Next
                    Else
                        MessageBox.Show(FM.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    FM.Dispose()
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function
    Public Sub ClearControls()
    End Sub
    ''' <summary>
    ''' Applies the shared DATE_FORMAT to the intake date picker.
    ''' </summary>
    Public Sub SetControls()
        Try
            dtDatePrijem.Format = DATE_FORMAT
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Public Sub SetPredefiniranePostavke()
        Try

        Catch
        End Try
    End Sub
    Public Sub ClearData()
        Try
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' m_mode is assigned before the grid is rebound. Rebinding raises grdItems_InitializeLayout,
    ''' which reads m_mode to decide whether the column is read-only.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        m_mode = mode
        Try
            ' A grid with no columns means the table has not been created yet, so only the first
            ' call builds it. Later calls keep the same table and its rows.
            If grdItems.DisplayLayout.Bands(0).Columns.Count = 0 Then CreateEquipmentTableDataSource()
            Dim MyView As New DataView(m_DT_Equipments)
            ' A new filtered view is bound on every call. Deletions only set the flag, and this
            ' filter is what hides the flagged rows.
            MyView.RowFilter = "DELETED=FALSE"
            grdItems.DataSource = MyView

            If mode = 3 Then
                ClearData()
                ClearControls()
                dtDatePrijem.Value = Now()
                ' Replaces the order object entirely, so nothing from a previously loaded order
                ' carries over.
                m_Nalog = New SER_Nalog
                m_Nalog.TIP_ID = 5

                SetPredefiniranePostavke()
                ' The default creator; SetData may replace it when user authentication is
                ' required.
                m_Nalog.USR_ID_CREATED = G_Korisnik_Logged.ID
                lblTitle.Text = "New work order"
                ' Rows from a previously shown order are dropped.
                m_DT_Equipments.Rows.Clear()
                SetGUI_EditMode()

            ElseIf mode = 1 Then
                SetGUI_EditMode()
            ElseIf mode = 2 Then
                SetGUI_ReadOnlyMode()
            End If
            lblEquipment_Main.Visible = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Public Sub Load_Equipment_Data(ByVal iEQ_ID_UQ As Guid)
        Try
            If iEQ_ID_UQ.Equals(Nothing) Then Exit Sub
            Dim mEQ As New EQ_Equipment(iEQ_ID_UQ)
            If mEQ.TEMPLATE_TYPE = 3 Then
                m_Nalog.EQUIPMENT_MAIN_ID = mEQ.ID
                lblEquipment_Main.Text = mEQ.NAME_FOOL
            Else
                m_Nalog.EQUIPMENT_ID = mEQ.ID
                m_Nalog.EQUIPMENT_MAIN_ID = mEQ.EQUIPMENT_MAIN_ID
                lblEquipment_Main.Text = mEQ.EQUIPMENT_MAIN_NAME
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Lays out the form for viewing. pan4 is shown, and SplitContainer1 shrinks to leave room for
    ''' it.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        Me.ActiveControl = btnClose
        CancelToolStripMenuItem.Enabled = False
        ' Width is panMain minus pan4 minus a 5-pixel gap. For example, panMain 800 wide and pan4
        ' 150 wide gives 645.
        SplitContainer1.Size = New System.Drawing.Size(panMain.Width - pan4.Width - 5, panMain.Height)
        SplitContainer3.Panel2Collapsed = True
        pan4.Visible = True
        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True
        btnListEquipmentMain.Visible = False
        ' The list buttons are hidden here, so the value labels take the full picker width.
        lblNalogType.Width = dtDatePrijem.Width
        lblEquipment_Main.Width = dtDatePrijem.Width
        SET_GUI_FORM_CALENDAR_COMBO(dtDatePrijem, False)
        SET_GUI_TEXTBOX(txtNapomena, False, False, False)
        btnListNalogType.Visible = False
        btnListEquipmentMain.Visible = False
    End Sub
    ''' <summary>
    ''' The editing counterpart of SetGUI_ReadOnlyMode: the same controls with visibility reversed,
    ''' and pan4 hidden so the split container fills panMain.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        Console.WriteLine(Now.ToString("mm:ss.ffff") & " SET MODE 3 ")
        Me.ActiveControl = btnListEquipmentMain
        CancelToolStripMenuItem.Enabled = True
        SplitContainer1.Size = panMain.Size
        SplitContainer3.Panel2Collapsed = False
        pan4.Visible = False
        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False
        btnListEquipmentMain.Visible = True
        ' The labels shrink so that label, button and a 5-pixel gap fit in the picker width. For
        ' example, a picker 300 wide and a button 30 wide gives a 265-wide label.
        lblNalogType.Width = dtDatePrijem.Width - btnListNalogType.Width - 5
        lblEquipment_Main.Width = dtDatePrijem.Width - btnListEquipmentMain.Width - 5

        SET_GUI_FORM_CALENDAR_COMBO(dtDatePrijem, True)
        Console.WriteLine(Now.ToString("mm:ss.ffff") & " SET MODE 33 ")

        dtDatePrijem.Visible = True

        SET_GUI_TEXTBOX(txtNapomena, True, False, False)
        btnListNalogType.Visible = True

        SetPredmetServisaEditGUI()
    End Sub
    ''' <summary>
    ''' Fills an article grid row and recomputes its derived amounts. With oArticle Nothing it only
    ''' recomputes from the cells already present. dCount defaults to a quantity of 1.
    ''' </summary>
    Public Sub SetRow(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow, _
     ByVal oArticle As FIN_Artical, Optional ByVal dCount As Double = 1)
        Try
            IsBussy = True
            If Not oArticle Is Nothing Then
                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("PRICE").Value = oArticle.PRICE
                oRow.Cells("MPC").Value = oArticle.MPC
                ' The retail price after discount starts equal to MPC, matching the zero discount
                ' set below.
                oRow.Cells("MPC_RABAT").Value = oArticle.MPC
                oRow.Cells("QUANTITY").Value = dCount
                oRow.Cells("RABAT").Value = 0
                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID
                ' A blank article description falls back to the article name.
                If oArticle.OPIS.Trim = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If
                ' Articles that ask for extra data prompt for an extended description. Cancelling
                ' keeps the text already set.
                If oArticle.ART_ASK_ADDITIONAL_DATA Then
                    Dim EF As New frm_HELP_EditTxt_ORIG(oRow.Cells("OPIS").Value, True, "Unesite dodatni opis za artikal!", 500, False, True, True)
                    If EF.ShowDialog = DialogResult.OK Then
                        oRow.Cells("OPIS").Value = EF.CHOSED_VALUE.Trim
                    End If
                End If
                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"
                oRow.Cells("IS_USLUGA").Value = oArticle.IS_USLUGA
            End If
            ' Blank cells are checked by their Text and filled with neutral defaults (price 0,
            ' quantity 1, discount 0), so the arithmetic below never meets an empty value.
            If oRow.Cells("PRICE").Text = "" Then oRow.Cells("PRICE").Value = 0
            If oRow.Cells("QUANTITY").Text = "" Then oRow.Cells("QUANTITY").Value = 1
            If oRow.Cells("RABAT").Text = "" Then oRow.Cells("RABAT").Value = 0
            ' The discount is a percentage. For example, PRICE 100 with RABAT 10 gives 100 × 0.9 =
            ' 90, and with QUANTITY 2 TOTAL_VPC is 180.
            oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE").Value * (1 - (oRow.Cells("RABAT").Value / 100))
            oRow.Cells("TOTAL_VPC").Value = oRow.Cells("PRICE_RABAT").Value * oRow.Cells("QUANTITY").Value
            ' For example, MPC_RABAT 12.5 with quantity 2 gives 25.0001, because 0.0001 is always
            ' added.
            oRow.Cells("TOTAL_MPC").Value = oRow.Cells("MPC_RABAT").Value * oRow.Cells("QUANTITY").Value + 0.0001
            ' The assigned user in each row is copied from the order's USR_ID_ODRADIO and
            ' USER_ODRADIO.
            oRow.Cells("USER_ASIGNED_ID").Value = m_Nalog.USR_ID_ODRADIO
            oRow.Cells("USER_ASIGNED").Value = m_Nalog.USER_ODRADIO
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        ' Outside the Try block, so the flag is cleared even after an exception.
        IsBussy = False
    End Sub
    ''' <summary>
    ''' Runs guards in order: module licence (either sales module is enough), an existing bill, a
    ''' closed year, and the required responsible user. Only then does it create a bill from this
    ''' order. On success it updates the status when a default invoiced status is configured, then
    ''' reloads the order.
    ''' </summary>
    Private Sub btnBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If G_LicenceStruct.IS_Prodaja_Registered = False And G_LicenceStruct.IS_Maloprodaja_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' An order with a bill already gets none created; the user may open the existing one
            ' instead.
            If m_Nalog.BILL_ID > 0 Then
                ' Chr(13) & Chr(10) puts the question on its own line.
                If MessageBox.Show("Iz naloga je već kreiran račun " & m_Nalog.BILL_LABEL & "!" & Chr(13) & Chr(10) & "Želite li ga otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    mod_Functions.ShowBillDetail(m_Nalog.BILL_ID)
                End If
                Exit Sub
            End If
            If G_Postavke_DB.SYS_YEAR_CLOSED = True Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If G_Postavke_DB.SER_ASSIGN_USER_BEFORE_BILL = True And m_Nalog.USR_ID_ODRADIO = 0 Then
                MessageBox.Show("Obavezan odabir odgovornog korisnika za nalog prilikom izdavanja računa!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim IDNewBill As Integer
            ' NewBill receives this order with its other inputs left as Nothing; a False result
            ' leaves the form unchanged.
            If mod_Functions.NewBill(Nothing, Nothing, m_Nalog, False, Nothing, Nothing, Nothing, Nothing, Nothing, IDNewBill) Then
                If G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS_ID > 0 Then
                    Try
                        m_Nalog.UpdateStatus()
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                End If
                RefreshData()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Escape closes through FormClosing, so the unsaved-changes prompt still applies. F6 acts only
    ''' in read-only mode and F9 only outside it. F3, F5 and Insert do nothing further here, and
    ''' every other key goes to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Windows.Forms.Keys.F3 Then
        ElseIf e.KeyCode = Windows.Forms.Keys.F5 Or e.KeyCode = Windows.Forms.Keys.Insert Then
            If m_mode = 2 Then Exit Sub
        ElseIf e.KeyCode = Windows.Forms.Keys.F6 Then
            If m_mode = 2 Then btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Windows.Forms.Keys.F9 Then
            If m_mode <> 2 Then btnSave_Click(Nothing, Nothing)
        Else
            mod_Functions.ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' Backing table of the equipment grid; it stays Nothing until the first SetMode call creates
    ''' it.
    ''' </summary>
    Private m_DT_Equipments As DataTable
    ''' <summary>
    ''' SNE_EQ_ID identifies the equipment and SNE_SN_ID_U the order (it is filled from
    ''' m_Nalog.ID_U). DELETED drives the view filter. Errors are swallowed.
    ''' </summary>
    Public Sub CreateEquipmentTableDataSource()
        Try
            m_DT_Equipments = New DataTable
            m_DT_Equipments.Columns.Add("SNE_EQ_ID", GetType(System.Guid))
            m_DT_Equipments.Columns.Add("SNE_SN_ID_U", GetType(System.Guid))
            m_DT_Equipments.Columns.Add("EQUIPMENT_NAME", GetType(String))
            m_DT_Equipments.Columns.Add("DELETED", GetType(Boolean))
            m_DT_Equipments.Columns.Add("INSERTED", GetType(Boolean))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Steps run in a fixed order: validate, copy and authenticate, then Insert for a new order or
    ''' Update otherwise. Either failed step ends the save with nothing written.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If ValidateFields() = False Then Exit Sub
            If Not SetData() Then Exit Sub

            If m_mode = 3 Then

                m_Nalog.Insert()
            Else
                m_Nalog.Update()
            End If
            ISChanged = True
            ' The reload puts the form back in read-only mode. It rebuilds the grid from
            ' m_Nalog.dtEquipments, so the grid shows whatever that table holds after Insert or
            ' Update.
            LoadData(m_Nalog)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Switches the controls to editing but keeps the loaded values.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        SetMode(1)
    End Sub
    ''' <summary>
    ''' While editing an existing order, Cancel discards changes by reloading it from storage. For a
    ''' new order it closes the form, which still asks for confirmation.
    ''' </summary>
    Private Sub btnCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If m_mode = 1 Then
            RefreshData()
        Else
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Builds a fresh SER_Nalog from the stored ID, so in-memory edits to m_Nalog are dropped.
    ''' </summary>
    Public Sub RefreshData()
        Try
            LoadData(New SER_Nalog(m_Nalog.ID))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shared by two menu items; copies the Text of the control the context menu was opened on.
    ''' Failures are ignored.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim tsmi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim cms As ContextMenuStrip = CType(tsmi.Owner, ContextMenuStrip)
            Clipboard.SetDataObject(cms.SourceControl.Text, False)
        Catch
        End Try
    End Sub
    Private Sub PonistiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        ' Read-only mode ignores the clear action.
        If m_mode = 2 Then Exit Sub
        Dim tsmi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim cms As ContextMenuStrip = CType(tsmi.Owner, ContextMenuStrip)
        ' Only lblEquipment_Main has this menu. Clearing resets the vehicle, main item and
        ' sub-item fields and the label.
        If cms.SourceControl.Equals(lblEquipment_Main) Then
            ' After clearing, ValidateFields reports the main equipment as missing until a new one
            ' is chosen.
            m_Nalog.EQUIPMENT_MAIN_ID = Nothing
            m_Nalog.VOZILO_ID = 0
            m_Nalog.VOZILO_MOTOR_KODNA_OZNAKA = ""
            lblEquipment_Main.Text = ""
            m_Nalog.EQUIPMENT_ID = Nothing
            m_Nalog.EQUIPMENT_NAME = ""
        End If
    End Sub
    Private Sub lblUserResponsable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ShowUserDetail(m_Nalog.USR_ID_ODRADIO)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only a positive chosen ID is taken. The name, the ID and the label are updated together so
    ''' they stay consistent.
    ''' </summary>
    Private Sub btnListNalogType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListNalogType.Click
        Try
            Dim FVL As New frm_SER_VrstaLista_ORG(True, False)
            If FVL.ShowDialog = DialogResult.OK Then
                If FVL.CHOSED_ID > 0 Then
                    m_Nalog.VRSTA = FVL.CHOSED_NAME
                    lblNalogType.Text = FVL.CHOSED_NAME
                    m_Nalog.VRSTA_ID = FVL.CHOSED_ID
                End If
            End If
            FVL.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Prints the service intake document or the article list for its back side. The chooser
    ''' appears only when that local setting is on; otherwise type 1 is used. The third option, or
    ''' any value other than 1 or 2, prints nothing. Printing happens only in read-only mode, and
    ''' each successful report also starts bwFileSave.
    ''' </summary>
    Private Sub btnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim iPrintType As Integer
            If G_Postavke_LOCAL.SER_ASK_ARTICAL_PRINT_ON_BACK Then
                Dim HF As New frm_BASE_ChoseFORM(True)
                HF.StartPosition = FormStartPosition.Manual
                ' Places the chooser to the left of the mouse cursor: X minus the dialog width.
                HF.Location = New System.Drawing.Point(Windows.Forms.Cursor.Position.X - HF.Width, Windows.Forms.Cursor.Position.Y)
                HF.ADD_OPTION(1, "Servisna primka", 0)
                HF.ADD_OPTION(2, "Ispis artikala na poleđini servisne primke", 0)
                HF.ADD_OPTION(3, "Odustani", 0)
                If HF.ShowDialog = Windows.Forms.DialogResult.OK Then
                    iPrintType = HF.OptionChosed
                Else
                    Exit Sub
                End If
            Else
                iPrintType = 1
            End If
            If iPrintType = 1 Then
                If m_mode = 2 Then
                    If G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT = True Then
                        m_frmRep = New frm_Report
                        ' With preview enabled, the report is rendered into the viewer and shown.
                        ' Otherwise it is rendered into a standalone LocalReport and printed
                        ' directly.
                        If m_frmRep.FIN_ISPIS_ServisnaPrimka(m_frmRep.rptViewer.LocalReport, m_Nalog) Then
                            m_frmRep.ShowDialog()
                            ' Assigning a new worker to this WithEvents field attaches the
                            ' Handles-clause handlers to it, so each run uses a fresh worker with
                            ' its DoWork and completion handlers.
                            bwFileSave = New System.ComponentModel.BackgroundWorker
                            bwFileSave.RunWorkerAsync()
                        End If
                    Else
                        Dim RPT As New Microsoft.Reporting.WinForms.LocalReport
                        Dim m_frmRep1 As New frm_Report
                        If m_frmRep1.FIN_ISPIS_ServisnaPrimka(RPT, m_Nalog) Then
                            Dim PR As New BASE_PrintReport
                            PR.PrintReport(RPT, 1, "", "")
                            bwFileSave = New System.ComponentModel.BackgroundWorker
                            bwFileSave.RunWorkerAsync()
                        End If
                    End If
                End If
            ElseIf iPrintType = 2 Then
                Dim sUserName As String = ""
                ' The same user-code check as in SetData, but it captures the user's name for the
                ' printout, and every failed branch cancels the print.
                If varConfig_FISKALIZACIJA.AUTENTICATE_ON_BILL_CLOSE Then
                    Try
                        Dim HFM As New frm_HELP_EditTxt_ORIG("", False, "Unesite šifru korisnika", 50, True, True, False)
                        If HFM.ShowDialog = DialogResult.OK Then
                            Dim FM As New DRATATO.frm_BASE_DB_Get
                            FM.SetAction(123, HFM.CHOSED_VALUE.Trim)
                            FM.ShowDialog()
                            If FM.isOK = True Then
                                Dim mUser As BASE_User = FM.ResObj
                                If mUser.CanUserLogin Then
                                    If mUser.USR_IS_ACTIVE = True Then
                                        sUserName = mUser.NAZIV
                                    Else
                                        MessageBox.Show("Neaktivan korisnik!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        Exit Sub
                                    End If
                                Else
                                    MessageBox.Show("Neispravna šifra!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                            Else
                                MessageBox.Show(FM.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                FM.Dispose()
                                Exit Sub
                            End If
                            FM.Dispose()
                        Else
                            Exit Sub
                        End If
                    Catch
                        Exit Sub
                    End Try
                Else
                    ' Without authentication, the logged-in user's name goes on the printout.
                    sUserName = G_Korisnik_Logged.NAZIV
                End If
                ' If this prompt is cancelled, iStartID keeps its default of 0 and the print still
                ' runs.
                Dim GF As New frm_HELP_NUMERIC_orig("Redni broj stavke od koje počinje ispis", 0, False, 2, False)
                Dim iStartID As Integer
                If GF.ShowDialog = DialogResult.OK Then
                    ' CInt rounds the entered value to the nearest integer.
                    iStartID = CInt(GF.CHOSED_VALUE)
                End If
                GF.Dispose()
                If m_mode = 2 Then
                    If G_Postavke_LOCAL.SER_SHOW_PRIMKA_NALOG_BEFORE_PRINT = True Then
                        m_frmRep = New frm_Report
                        If m_frmRep.FIN_ISPIS_ServisnaPrimkaBack(m_frmRep.rptViewer.LocalReport, m_Nalog, iStartID, sUserName) Then
                            m_frmRep.ShowDialog()
                            bwFileSave = New System.ComponentModel.BackgroundWorker
                            bwFileSave.RunWorkerAsync()
                        End If
                    Else
                        Dim RPT As New Microsoft.Reporting.WinForms.LocalReport
                        Dim m_frmRep1 As New frm_Report
                        If m_frmRep1.FIN_ISPIS_ServisnaPrimkaBack(RPT, m_Nalog, iStartID, sUserName) Then
                            Dim PR As New BASE_PrintReport
                            PR.PrintReport(RPT, 1, "", "")
                            bwFileSave = New System.ComponentModel.BackgroundWorker
                            bwFileSave.RunWorkerAsync()
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the detail of the user assigned to the order (USR_ID_ODRADIO), the same user
    ''' lblUserResponsable_Click opens.
    ''' </summary>
    Private Sub lblUserAssigned_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ShowUserDetail(m_Nalog.USR_ID_ODRADIO)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblPonuda_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mod_Functions.ShowOfferDetail(m_Nalog.OFFER_ID)
    End Sub

    Private Sub lblBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mod_Functions.ShowBillDetail(m_Nalog.BILL_ID)
    End Sub

    ''' <summary>
    ''' Filled in the constructor from the configured service storage ID.
    ''' </summary>
    Private m_SKLADISTE_TIP As Integer

    Public Sub SetPredmetServisaEditGUI()
        Try
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Requires the equipment feature. Choosing a new main item also clears EQUIPMENT_ID, so a
    ''' sub-item picked under the previous main item is not kept.
    ''' </summary>
    Private Sub btnListEquipmentMaina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListEquipmentMain.Click
        Try
            If G_Postavke_DB.SER_HAVE_EQUIPMENT = False Then
                MessageBox.Show(SetControlStatic("Nedostupna opcija", "BASE_OPTION_UNAVAILABLE", False) & "!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim FVL As New frm_SER_EQ_VESSEL_LIST(True)
            If FVL.ShowDialog = DialogResult.OK Then
                m_Nalog.EQUIPMENT_MAIN_ID = FVL.CHOSED_ID
                m_Nalog.EQUIPMENT_MAIN_NAME = FVL.CHOSED_NAME
                lblEquipment_Main.Text = FVL.CHOSED_NAME
                m_Nalog.EQUIPMENT_ID = Nothing
            End If
            FVL.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub


    ''' <summary>
    ''' Clicking the main equipment label opens that equipment's detail. Errors are ignored.
    ''' </summary>
    Private Sub txtVoziloRegistracija_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEquipment_Main.Click
        Try
            ShowEquipmentDetail(m_Nalog.EQUIPMENT_MAIN_ID)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Runs CheckIfSaved on a background thread. IsBackground keeps the thread from holding the
    ''' process open at exit.
    ''' </summary>
    Public Sub SetIfSN_SavedThread()
        Try
            Dim SpajanjeThread As New System.Threading.Thread(AddressOf CheckIfSaved)
            SpajanjeThread.IsBackground = True
            SpajanjeThread.Start()
        Catch
        End Try
    End Sub
    Public Sub CheckIfSaved()
        Try
            If G_Postavke_DB.SER_VOZILA_PATH.Trim = "" Then
                Exit Sub
            Else
                Dim mmPath As String = G_Postavke_DB.SER_VOZILA_PATH & "/" & m_Nalog.VOZILO_ID.ToString & "/SN_" & m_Nalog.DATE_PRIJEM.ToString("_yyyy_MM_dd") & ".pdf"

                If IO.File.Exists(mmPath) = True Then
                Else
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the worker thread. It needs a positive VOZILO_ID, a configured base path and an
    ''' existing base folder; any miss ends quietly. It then renders SER_ISPIS_ServisniNalog and
    ''' saves it into a per-vehicle subfolder. All exceptions are swallowed.
    ''' </summary>
    Private Sub bwFileSave_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwFileSave.DoWork
        Try
            If m_Nalog.VOZILO_ID <= 0 Then Exit Sub
            If G_Postavke_DB.SER_VOZILA_PATH.Trim = "" Then
                Exit Sub
            End If
            Dim PR As New BASE_PrintReport
            If IO.Directory.Exists(G_Postavke_DB.SER_VOZILA_PATH) = False Then
                Exit Sub
            End If
            ' For example, base path P and VOZILO_ID 42 give the folder P/42.
            Dim filePath As String = G_Postavke_DB.SER_VOZILA_PATH & "/" & m_Nalog.VOZILO_ID.ToString
            ' Directory.CreateDirectory does nothing when the folder already exists, so repeated
            ' saves are fine.
            System.IO.Directory.CreateDirectory(filePath)
            Dim mRPT As New Microsoft.Reporting.WinForms.LocalReport
            Dim m_frmRep As New frm_Report
            If Not m_frmRep.SER_ISPIS_ServisniNalog(mRPT, m_Nalog) Then

                Exit Sub
            End If
            Dim PRN As New BASE_PrintReport

            PR.Save(mRPT, 1, filePath, False)
        Catch
        End Try
    End Sub
    Private Sub btnSaveSN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            bwFileSave = New System.ComponentModel.BackgroundWorker
            bwFileSave.RunWorkerAsync()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Each completed file save starts the check thread.
    ''' </summary>
    Private Sub bwFileSave_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileSave.RunWorkerCompleted
        SetIfSN_SavedThread()
    End Sub
    ''' <summary>
    ''' The count runs off the UI thread. The Documents button is updated in RunWorkerCompleted,
    ''' which the BackgroundWorker raises back on the thread that started it.
    ''' </summary>
    Public Sub CheckFiles()
        Try
            bwFileCount = New System.ComponentModel.BackgroundWorker
            bwFileCount.RunWorkerAsync()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Queries the order's document counts with action 1006 and the order ID, stores the table on
    ''' m_Nalog and refreshes the button captions. A failed query only shows its error.
    ''' </summary>
    Public Sub GetDocumentsCounts()
        'NARUDZBE, PODREDJENI NALOZI, RADNI NALOZI ZAVRŠENI
        Try
            Dim FM As New frm_BASE_DB_Get
            FM.SetAction(1006, m_Nalog.ID)
            FM.ShowDialog()
            If FM.isOK = True Then
                m_Nalog.dtDocumentCounts = FM.ResObj
                DisplayDocumentsCountsOnButtons()
            Else
                MessageBox.Show(FM.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            FM.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reads only the first row of dtDocumentCounts. If that table is missing or empty, the
    ''' exception is swallowed and the button stays as it was. For example, RADNJE_COUNT 3 gives a
    ''' green image and the caption with " (3)" appended.
    ''' </summary>
    Public Sub DisplayDocumentsCountsOnButtons()
        'NARUDZBE, PODREDJENI NALOZI, RADNI NALOZI ZAVRŠENI
        Try
            Dim iCount_PN As Integer = GetValue(m_Nalog.dtDocumentCounts.Rows(0), "POD_NALOZI_COUNT")
            Dim iCount_NARUDZBE As Integer = GetValue(m_Nalog.dtDocumentCounts.Rows(0), "NARUDZBE_COUNT")
            Dim iCount_SKLADISTE As Integer = GetValue(m_Nalog.dtDocumentCounts.Rows(0), "SKL_DOC_COUNT")
            Dim iCount_RADNJE As Integer = GetValue(m_Nalog.dtDocumentCounts.Rows(0), "RADNJE_COUNT")
            If iCount_RADNJE > 0 Then
                btnRadnje.Appearance.Image = My.Resources.LGH_GREEN
                btnRadnje.Text = SetControlStatic("Radnje", "SER_RADNJE", False) & " (" & iCount_RADNJE.ToString & ")"
            Else
                btnRadnje.Appearance.Image = My.Resources.LGH_RED
                btnRadnje.Text = SetControlStatic("Radnje", "SER_RADNJE", False)
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' GetDocumentPath_Telravo also creates the folder. After the document list closes, the files
    ''' are counted again so the button reflects added or removed files.
    ''' </summary>
    Private Sub btnDokumenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDokumenti.Click
        Try
            Dim DocumentPath As String = GetDocumentPath_Telravo()
            If DocumentPath <> "" Then
                Dim HF As New DRATATO.frm_Base_DocumentLista(DocumentPath, True, True, False)
                HF.ShowDialog()
                CheckFiles()
            Else
                MessageBox.Show(SetControlStatic("Nije postavljena staza za spremanje dokumenata", "INFO_PATH_NO_SET"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Question)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the order's document folder as base\WO\ID_U. The base comes from the database
    ''' settings online and from local settings offline. It returns "" when the base is blank or
    ''' missing, or when the folder cannot be created. For example, both X:\Docs and X:\Docs\ give
    ''' X:\Docs\WO\ followed by the ID_U.
    ''' </summary>
    Public Function GetDocumentPath_Telravo() As String
        GetDocumentPath_Telravo = ""
        Try
            If Not mod_Functions.IsOfflineMode() Then
                GetDocumentPath_Telravo = G_Postavke_DB.TELRAVO_PATH.Trim
            Else
                GetDocumentPath_Telravo = G_Postavke_LOCAL.TELRAVO_PATH_OFFLINE.Trim
            End If
            ' Exiting here returns the blank value already assigned.
            If GetDocumentPath_Telravo = "" Then Exit Function
            If Not Mod_IO_Files.DirectoryExists(GetDocumentPath_Telravo) Then
                Return ""
            End If
            ' Checks for a trailing backslash so the separator is never doubled.
            If Not GetDocumentPath_Telravo.Trim.EndsWith("\") Then
                GetDocumentPath_Telravo = GetDocumentPath_Telravo & "\WO\"
            Else
                GetDocumentPath_Telravo = GetDocumentPath_Telravo & "WO\"
            End If

            GetDocumentPath_Telravo = GetDocumentPath_Telravo & m_Nalog.ID_U.ToString

            If Not Mod_IO_Files.DirectoryExists(GetDocumentPath_Telravo) Then
                Dim mResCreate As Mod_IO_Files.ResultStruct = Mod_IO_Files.CreateDirectory(GetDocumentPath_Telravo)
                ' An iCodeID of -1 marks a failed creation, and the path is blanked so callers
                ' treat it as unavailable.
                If mResCreate.iCodeID = -1 Then
                    GetDocumentPath_Telravo = ""
                    Exit Function
                End If
            End If
            Exit Function
        Catch ex As Exception
            ' On an exception the message is shown and the function returns whatever part of the
            ' path had been built.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function
    ''' <summary>
    ''' Written only by bwFileCount_DoWork, and only when the folder exists; read by the completion
    ''' handler.
    ''' </summary>
    Private m_FileCount As Integer = 0
    Private Sub bwFileCount_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwFileCount.DoWork
        Try
            Dim DocumentPath As String = GetDocumentPath_Telravo()
            If IO.Directory.Exists(DocumentPath) Then
                ' Counts files in every subfolder, not only the top level.
                m_FileCount = IO.Directory.GetFiles(DocumentPath, "*", IO.SearchOption.AllDirectories).Count
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after the count. A positive count shows a green image and the number;
    ''' zero shows a red image and the plain caption.
    ''' </summary>
    Private Sub bwFileCount_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileCount.RunWorkerCompleted
        Try
            If m_FileCount > 0 Then
                btnDokumenti.Appearance.Image = My.Resources.LGH_GREEN
                btnDokumenti.Text = SetControlStatic("Dokumenti", "BASE_BTN_DOCUMENTS", False) & " (" & m_FileCount.ToString & ")"
            Else
                btnDokumenti.Appearance.Image = My.Resources.LGH_RED
                btnDokumenti.Text = SetControlStatic("Dokumenti", "BASE_BTN_DOCUMENTS", False)
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Opens purchase order administration filtered to this order. Counts are re-queried only when
    ''' that form reports a change.
    ''' </summary>
    Private Sub btnNarudzbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim mFilter As New BASE_FILTER
            mFilter.SERVISNI_NALOG_ID = m_Nalog.ID
            mFilter.SERVISNI_NALOG = m_Nalog.BROJNALOGA
            mFilter.INDEX = 2
            Dim FM As New frm_RM_PurchaseOrder_Administration(mFilter, False)
            FM.ShowDialog()
            If FM.ISChanged = True Then
                GetDocumentsCounts()
            End If
            FM.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Requires rights to view recapitulation reports. When the configuration asks for it, every
    ''' goods row must balance (CAN_CLOSE_NALOG with the released check) before the closing list
    ''' opens. A reported change updates the status when configured, then reloads the order.
    ''' </summary>
    Private Sub btnPlacanja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            If varConfig_FISKALIZACIJA Is Nothing Then Init_Config_Fiskalizacija()
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Exit Sub
            If G_Postavke_DB.SER_CHECK_ROBA_ON_FINAL_STATUS Then
                If Not CAN_CLOSE_NALOG(False, True) Then
                    MessageBox.Show("Prije zatvaranja naloga status sav materijal mora biti razdužen sa skladišta!", "Info")
                    Exit Sub
                End If
            End If
            Dim FM As New frm_FIN_ZatvaranjaLista(m_Nalog)
            FM.ShowDialog()
            If FM.IsChanged = True Then
                ISChanged = True
                If G_Postavke_LOCAL.SALON_DEFAULT_FACTURED_STATUS_ID > 0 Then
                    Try
                        m_Nalog.UpdateStatus()
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                End If
                RefreshData()
            End If
            FM.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Needs the goods module licence. An existing issue document is opened instead of creating
    ''' another. Otherwise a missing storage setting offers the admin settings first, but the new
    ''' document opens either way.
    ''' </summary>
    Private Sub btnIzdatnica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If m_Nalog.IZDATNICA_ID > 0 Then
                Show_RM_DocumentDetail(m_Nalog.IZDATNICA_ID)
            Else
                If G_Postavke_DB.SER_SKLADISTE_ID = 0 Then
                    If MessageBox.Show("Nisu postavljene postavke skladišta!" & Chr(13) & Chr(10) & "Želite li postaviti potrebne postavke?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        Dim FS As New frm_Admin_SYSTEM_SERVIS
                        FS.RefreshData()
                        FS.ShowDialog()
                        FS.Dispose()
                    End If
                End If
                Dim FI As New frm_RM_IZDATNICA_ORIG
                ' The storage ID is read again after the settings dialog rather than cached, and
                ' the form is preloaded from this order.
                FI.LoadSN_NORMATIVS(m_Nalog, G_Postavke_DB.SER_SKLADISTE_ID)

                FI.ShowDialog()
                If FI.ISChanged Then RefreshData()
                FI.Dispose()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Only saved orders (not mode 3) have a creator and creation date to show. The info box opens
    ''' left of the cursor and errors are ignored.
    ''' </summary>
    Private Sub btnInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInfo.Click
        Try
            If m_mode <> 3 Then
                Dim FI As New frm_BASE_CreationInfo(m_Nalog.USER_CREATED, m_Nalog.DATE_CREATED)
                FI.StartPosition = FormStartPosition.Manual
                FI.Location = New System.Drawing.Point(Windows.Forms.Cursor.Position.X - FI.Width, Windows.Forms.Cursor.Position.Y)
                FI.ShowDialog()
                FI.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Needs a stored order (ID not 0) and the recapitulation right. History rows from action 1010
    ''' are shown in an item grid placed left of the cursor.
    ''' </summary>
    Private Sub btnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If m_Nalog.ID = 0 Then Exit Sub
            If G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & Chr(13) & Chr(10) & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim mDT As DataTable
            Dim mFilter As New BASE_FILTER
            Dim FM As New frm_BASE_DB_Get
            mFilter.SERVISNI_NALOG_ID = m_Nalog.ID
            FM.SetAction(1010, mFilter)
            FM.ShowDialog()
            If FM.isOK = True Then
                mDT = FM.ResObj

                Dim FS As New frm_ITEM_GRID(23, mDT, False, True, Nothing, True, False, False, False)
                FS.StartPosition = FormStartPosition.Manual
                FS.Location = New System.Drawing.Point(Windows.Forms.Cursor.Position.X - FS.Width, Windows.Forms.Cursor.Position.Y)
                FS.ShowDialog()
                FS.Dispose()
            Else
                MessageBox.Show(FM.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            FM.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Requires the equipment feature and a main item. The picker is rooted at that main item, and
    ''' its choice becomes the order's EQUIPMENT_ID.
    ''' </summary>
    Private Sub btnListOptema_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If G_Postavke_DB.SER_HAVE_EQUIPMENT = False Then
                MessageBox.Show(SetControlStatic("Nedostupna opcija", "BASE_OPTION_UNAVAILABLE", False) & "!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If m_Nalog.EQUIPMENT_MAIN_ID.Equals(Nothing) Then
                MessageBox.Show(SetControlStatic("Unesite polje", "BASE_VALIDATE_ENTER", False) & " - " & statEquipmentMain.Text, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            Dim EQMain As New EQ_Equipment(m_Nalog.EQUIPMENT_MAIN_ID)
            Dim FVL As New frm_SER_EQ_EQUIPMENTS_THREE(EQMain, True)

            If FVL.ShowDialog = DialogResult.OK Then
                m_Nalog.EQUIPMENT_ID = FVL.CHOSED_ID

            End If
            FVL.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the order's actions. A change re-queries the counts so the Radnje button caption and
    ''' colour follow.
    ''' </summary>
    Private Sub btnRadnje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRadnje.Click
        Try
            Dim FM As New frm_ITEM_LIST(False, 36, True, 700, 1, _
             m_Nalog.ID, False, False, Nothing, Nothing, "", False, "", False, False)
            FM.ShowDialog()
            If FM.ISChanged Then
                GetDocumentsCounts()
            End If
            FM.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the detail of the order's sub-equipment; errors are ignored.
    ''' </summary>
    Private Sub lblOprema_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ShowEquipmentDetail(m_Nalog.EQUIPMENT_ID)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Same guards as btnListOptema_Click. The chosen item becomes a new row keyed to the order's
    ''' ID_U, and the bound view shows it at once.
    ''' </summary>
    Private Sub btnAddMaterijal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMaterijal.Click
        Try
            If G_Postavke_DB.SER_HAVE_EQUIPMENT = False Then
                MessageBox.Show(SetControlStatic("Nedostupna opcija", "BASE_OPTION_UNAVAILABLE", False) & "!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If m_Nalog.EQUIPMENT_MAIN_ID.Equals(Nothing) Then
                MessageBox.Show(SetControlStatic("Unesite polje", "BASE_VALIDATE_ENTER", False) & " - " & statEquipmentMain.Text, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim EQMain As New EQ_Equipment(m_Nalog.EQUIPMENT_MAIN_ID)
            Dim FVL As New frm_SER_EQ_EQUIPMENTS_THREE(EQMain, True)
            If FVL.ShowDialog = DialogResult.OK Then
                Dim sName As String = FVL.CHOSED_NAME
                Dim iID As Guid = FVL.CHOSED_ID

                ' An item already listed is skipped without a message.
                If IsEquipmentInList(iID) = True Then
                Else
                    Dim MyRow As DataRow = m_DT_Equipments.Rows.Add()
                    MyRow("SNE_EQ_ID") = iID
                    MyRow("SNE_SN_ID_U") = m_Nalog.ID_U
                    MyRow("EQUIPMENT_NAME") = sName
                    MyRow("DELETED") = False
                End If

            End If
            FVL.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Scans the grid's visible rows and skips any flagged DELETED. A removed item can therefore be
    ''' added again as a new row while the old row stays hidden.
    ''' </summary>
    Public Function IsEquipmentInList(ByVal EQ_ID As Guid) As Boolean
        IsEquipmentInList = False
        Try
            Dim iRow As Integer
            For iRow = 0 To grdItems.Rows.Count - 1
                If Not GetValue(grdItems.Rows(iRow), "DELETED") Then
                    If CType(GetValue(grdItems.Rows(iRow), "SNE_EQ_ID"), Guid) = EQ_ID Then
                        IsEquipmentInList = True
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' A soft delete: only the DELETED flag is set, so the row stays in m_DT_Equipments for the
    ''' save. UpdateData pushes the value into the bound row so the view filter hides it.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If Not grdItems.ActiveRow Is Nothing Then
                grdItems.ActiveRow.Cells("DELETED").Value = True
                ISChanged = True
                Me.ActiveControl = grdItems
                grdItems.UpdateData()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Column headers are hidden and only EQUIPMENT_NAME is set up. m_mode = 2 decides whether it
    ''' is read-only, and it is evaluated when the layout is built.
    ''' </summary>
    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            grdItems.DisplayLayout.Bands(0).ColHeadersVisible = False
            GridSettingsColumns(grdItems, "EQUIPMENT_NAME", "", 90, 1, Infragistics.Win.HAlign.Left, Nothing, m_mode = 2, True, 0, False, False, False, False)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' The cell button opens the detail of the active row's equipment; errors are ignored.
    ''' </summary>
    Private Sub grdItems_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            Dim iEQ_ID As Guid = GetValue(grdItems.ActiveRow, "SNE_EQ_ID")
            ShowEquipmentDetail(iEQ_ID)
        Catch ex As Exception
        End Try
    End Sub
End Class
