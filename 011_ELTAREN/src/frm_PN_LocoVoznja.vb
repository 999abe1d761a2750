' Edits and shows one local vehicle trip record (a PN_PutniNalog with TIP_ID 3) and its transport
' and other cost lines. SetMode switches the form between new (3), edit (1) and read-only (2)
' layouts, and LoadData always ends in read-only. The company, contact and vehicle pickers write
' their choices straight into m_PutniNalog, and SetData copies only the date and task text before
' Insert or Update. Cost lines are added, opened or deleted through child dialogs, and each change
' refreshes both grids through Reloadtroskovi.
Imports DRATATO

Public Class frm_PN_LocoVoznja
    ''' <summary>
    ''' Current layout: 3 for a new record, 1 for editing, 2 for read-only. Save, Cancel, closing,
    ''' clearing a field and printing all branch on this value.
    ''' </summary>
    Dim m_mode As Integer
    ''' <summary>
    ''' The record being shown or edited, shared by every handler. It is replaced in SetMode(3) and
    ''' in LoadData, and the picker handlers change it in place.
    ''' </summary>
    Dim m_PutniNalog As PN_PutniNalog
    ''' <summary>
    ''' Set to True after a successful Insert or Update, so code holding this form can read it and
    ''' decide whether to reload.
    ''' </summary>
    Public bIsChanged As Boolean = False
    Dim m_dvArticals As DataView

    Private m_SelectedID As Integer
    ''' <summary>
    ''' Skips the exit prompt in FormClosing while True. It starts False.
    ''' </summary>
    Dim FormClose_OK As Boolean = False

    Private Sub frm_CNT_CONTRACT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            Call mod_Main.ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' In read-only mode the form closes without asking. In new or edit mode it asks for
    ''' confirmation unless FormClose_OK is set, and any answer other than OK cancels the close.
    ''' Exceptions are swallowed, so the close then goes ahead.
    ''' </summary>
    Private Sub frm_PN_LocoVoznja_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            'ako se radi edit selektor ne radi se provjera, a ni ako se pritiska OK ili Cancel
            If m_mode <> 2 Then

                If Not FormClose_OK Then
                    If MessageBox.Show(mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, _
                          MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
                        e.Cancel = True
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Escape goes through Close, so FormClosing still runs and may ask before leaving unsaved
    ''' edits. Other keys are passed on to mod_Main.ShowPrecaci.
    ''' </summary>
    Private Sub frm_PN_LocoVoznja_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            Call mod_Main.ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' Applies the shared colour and font settings from mod_Global to the tabs, grids, panels and
    ''' title. Both grids get the read-only background because cost lines are changed only through
    ''' the child dialogs.
    ''' </summary>
    Private Sub uctrlCampaign_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadStaticStrings()

        tb.TabHeaderAreaAppearance.BackColor = mod_Global.Var_Color_TitleBackground
        tb.TabHeaderAreaAppearance.ForeColor = mod_Global.Var_Color_FontColor
        tb.SelectedTabAppearance.BackColor = mod_Global.Var_Color_TitleBackground
        tb.SelectedTabAppearance.ForeColor = mod_Global.Var_Color_FontColor
        tb.Appearance.BackColor = mod_Global.Var_Color_FormBackground
        tb.Appearance.ForeColor = mod_Global.Var_Color_FontColor

        grdRest.DisplayLayout.Appearance.BackColor = mod_Global.Var_Color_Mode_ReadOnly
        grdRest.Font = mod_Global.Var_Font_Mode_Edit

        grdTrosakPrijevoz.DisplayLayout.Appearance.BackColor = mod_Global.Var_Color_Mode_ReadOnly
        grdTrosakPrijevoz.Font = mod_Global.Var_Font_Mode_Edit

        pan1.BackColor = mod_Global.Var_Color_PanelBackground
        pan2.BackColor = mod_Global.Var_Color_PanelBackground

        pan5.BackColor = mod_Global.Var_Color_PanelBackground
        pan6.BackColor = mod_Global.Var_Color_PanelBackground

        Me.panMain.BackColor = mod_Global.Var_Color_PanelBackground
        Me.BackColor = mod_Global.Var_Color_FormBackground
        Me.lblTitle.BackColor = mod_Global.Var_Color_TitleBackground
        Me.lblTitle.ForeColor = mod_Global.Var_Color_FontColor

        ' The three labels get plain style here. They still open detail views on left-click and
        ' the context menu on right-click through their MouseClick handlers.
        mod_GUI.SET_GUI_LABEL_LINK(Me.lblCompanyName, False)
        mod_GUI.SET_GUI_LABEL_LINK(Me.lblContact, False)
        mod_GUI.SET_GUI_LABEL_LINK(Me.lblVozilo, False)

        ttInfo.SetToolTip(btnAddPut, "Novi trošak puta")
        ttInfo.SetToolTip(btnDetaiPut, "Detalji ")
        ttInfo.SetToolTip(btnDeletePut, "Izbriši ")
        ttInfo.SetToolTip(btnAddRest, "Novi trošak")
        ttInfo.SetToolTip(btnDetaiRest, "Detalji ")
        ttInfo.SetToolTip(btnDeleteRest, "Izbriši ")

        ttInfo.SetToolTip(btnListCompanies, "Lista firmi")
        ttInfo.SetToolTip(btnListContacts, "Lista kontakata")
        ttInfo.SetToolTip(btnListVozila, "Lista korisnika")

    End Sub

    Public Sub LoadStaticStrings()
        Try

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Read-only layout: disables the context menu's clear item, shows the Panel2 areas of both
    ''' split containers, hides the pickers, and shows Edit and Close instead of Save and Cancel.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        Me.CancelToolStripMenuItem.Enabled = False

        SplitContainer1.Panel2Collapsed = False
        SplitContainer2.Panel2Collapsed = False
        btnEdit.Visible = True
        btnSave.Visible = False
        btnListVozila.Visible = False
        btnListCompanies.Visible = False
        btnListContacts.Visible = False

        btnCancel.Visible = False
        btnClose.Visible = True

        ' The date and task controls are locked through mod_GUI, the same helpers that
        ' SetGUI_EditMode uses to unlock them.
        Call mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(Me.dtDatePN, False)
        Call mod_GUI.SET_GUI_TEXTBOX(Me.txtZadatak, False, False, False)

    End Sub

    ''' <summary>
    ''' Edit layout, the reverse of SetGUI_ReadOnlyMode. Both Panel2 areas are collapsed and the
    ''' pickers are shown.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        Me.CancelToolStripMenuItem.Enabled = True

        SplitContainer1.Panel2Collapsed = True
        SplitContainer2.Panel2Collapsed = True
        btnEdit.Visible = False
        btnSave.Visible = True
        btnListVozila.Visible = True
        ' The company picker appears only when settings allow several companies. With a single
        ' company, SetMode(3) fills the company from G_Postavke_PN.
        btnListCompanies.Visible = G_Postavke_PN.COMPANY_MULTI
        btnListContacts.Visible = True

        btnCancel.Visible = True
        btnClose.Visible = False

        Call mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(Me.dtDatePN, True)
        Call mod_GUI.SET_GUI_TEXTBOX(Me.txtZadatak, True, False, False)

    End Sub

    ''' <summary>
    ''' Stores the mode and then builds the matching layout. Only mode 3 also replaces the record.
    ''' Modes 1 and 2 keep the current m_PutniNalog and only change which controls are editable. Any
    ''' other value changes m_mode but leaves the layout as it was.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        Try
            m_mode = mode

            If mode = 3 Then
                'SET NEW MODE
                ClearControls()
                ' A new object is created, so later picker choices and the Insert in btnSave_Click
                ' act on a fresh record, not on one loaded earlier.
                m_PutniNalog = New PN_PutniNalog
                m_PutniNalog.TIP_ID = 3

                Me.Text = "LOKO VOŽNJA"
                lblTitle.Text = "Nova loko vožnja"

                Me.dtDatePN.Value = Now
                'postavke za jednu firmu
                If G_Postavke_PN.COMPANY_MULTI = False And G_Postavke_PN.COMPANY IsNot Nothing Then
                    m_PutniNalog.COMPANY_ID = G_Postavke_PN.COMPANY.Company_ID
                    m_PutniNalog.COMPANY_NAME = G_Postavke_PN.COMPANY.CompanyName
                    lblCompanyName.Text = m_PutniNalog.COMPANY_NAME
                End If

                SetGUI_EditMode()

            ElseIf mode = 1 Then
                'SET EDIT MODE
                SetGUI_EditMode()
                lblTitle.Text = "Loko vožnja"

            ElseIf mode = 2 Then
                SetGUI_ReadOnlyMode()

            End If
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows a saved record in read-only mode. SetMode(2) runs before ClearControls and the field
    ''' filling, so the controls are already locked when the values arrive.
    ''' </summary>
    Public Sub LoadData(ByVal oPN As PN_PutniNalog)
        Try
            m_PutniNalog = oPN
            SetMode(2)
            ClearControls()

            '1. step load master data
            lblTitle.Text = "Loko vožnja"

            txtZadatak.Text = m_PutniNalog.ZADATAK
            lblCompanyName.Text = m_PutniNalog.COMPANY_NAME
            lblVozilo.Text = m_PutniNalog.VOZILO
            lblContact.Text = m_PutniNalog.CONTACT_NAME
            dtDatePN.Value = m_PutniNalog.DATE_PUTNI_NALOG

            'trosak rest
            'trosak put
            grdRest.DataSource = m_PutniNalog.dvOstalo
            grdTrosakPrijevoz.DataSource = m_PutniNalog.dvPut

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The Get* totals below share one pattern. The function's own return variable starts at 0, so
    ''' an empty table returns 0. Each row adds its value through GetValue. If an exception occurs,
    ''' a message is shown and the sum built up to that row is returned.
    ''' </summary>
    Function GetAkontacija() As Double
        Try
            Dim iter As Integer
            For iter = 0 To m_PutniNalog.dtAkontacija.Rows.Count - 1
                ' Advances are summed from the IZNOS_TOTAL column of dtAkontacija, unlike the cost
                ' totals, which use PNT_TOTAL_IZNOS.
                GetAkontacija = GetAkontacija + GetValue(m_PutniNalog.dtAkontacija.Rows(iter), "IZNOS_TOTAL")
            Next
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function
    Function GetTrosDnevnice() As Double
        Try
            Dim iter As Integer
            ' Walks the DataView, not its table, so only rows that pass the view's current filter
            ' are counted.
            For iter = 0 To m_PutniNalog.dvDnev.Count - 1
                GetTrosDnevnice = GetTrosDnevnice + GetValue(m_PutniNalog.dvDnev.Item(iter).Row, "PNT_TOTAL_IZNOS")
            Next
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function
    Function GetTrosPut() As Double
        Try
            Dim iter As Integer
            For iter = 0 To m_PutniNalog.dvPut.Count - 1
                GetTrosPut = GetTrosPut + GetValue(m_PutniNalog.dvPut.Item(iter).Row, "PNT_TOTAL_IZNOS")
            Next

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function
    Function GetTrosOstalo() As Double
        Try
            Dim iter As Integer
            For iter = 0 To m_PutniNalog.dvOstalo.Count - 1
                GetTrosOstalo = GetTrosOstalo + GetValue(m_PutniNalog.dvOstalo.Item(iter).Row, "PNT_TOTAL_IZNOS")
            Next
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Sums every row of dtTrosak with no type filter. For example, a type 2 row of 100 and a type
    ''' 3 row of 50 give 150, while the view-based totals each count only the rows their view shows.
    ''' </summary>
    Function GetTroskovi() As Double
        Try
            Dim iter As Integer
            For iter = 0 To m_PutniNalog.dtTrosak.Rows.Count - 1
                GetTroskovi = GetTroskovi + GetValue(m_PutniNalog.dtTrosak.Rows(iter), "PNT_TOTAL_IZNOS")
            Next
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Empties the date, task and the three picker labels. The grids and m_PutniNalog are left
    ''' untouched.
    ''' </summary>
    Public Sub ClearControls()
        Try
            txtZadatak.Text = ""
            dtDatePN.Value = Nothing


            Me.lblCompanyName.Text = ""
            Me.lblVozilo.Text = ""
            Me.lblContact.Text = ""
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks, in order, the date, company, contact and vehicle. Only the first missing item is
    ''' reported, and focus moves to the control that fills it. For example, with the date set but
    ''' COMPANY_ID 0, the user sees "Unesite firmu!" and focus goes to btnListCompanies.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        ValidateFields = True
        Try

            Dim strWarning As String = ""
            If IsDBNull(dtDatePN.Value) Then
                strWarning = "Unesite datum!"
                dtDatePN.Focus()
                ValidateFields = False
            ElseIf m_PutniNalog.COMPANY_ID = 0 Then
                strWarning = "Unesite firmu!"
                Me.btnListCompanies.Focus()
                ValidateFields = False
            ElseIf m_PutniNalog.CONTACT_ID = Nothing Then
                strWarning = "Unesite djelatnika!"
                Me.btnListContacts.Focus()
                ValidateFields = False
            ElseIf m_PutniNalog.VOZILO_ID = 0 Then
                strWarning = "Unesite vozilo!"
                Me.btnListVozila.Focus()
                ValidateFields = False
            End If
            If Not ValidateFields Then
                MessageBox.Show(strWarning, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' An exception during a check counts as failed validation, so btnSave_Click does not
            ' save.
            ValidateFields = False
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Only the date and task come from controls. Company, contact and vehicle were already written
    ''' into m_PutniNalog by the picker handlers and the clear menu item.
    ''' </summary>
    Public Sub SetData()
        Try
            ' Check_DBNULL is applied before CDate. ValidateFields has already stopped the save
            ' when the date is DBNull.
            m_PutniNalog.DATE_PUTNI_NALOG = CDate(Mod_Main.Check_DBNULL(dtDatePN.Value))
            m_PutniNalog.ZADATAK = txtZadatak.Text

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Save runs in this order: validate, copy control values, then Insert (new) or Update (edit).
    ''' LoadData then reloads the same object, which switches the form to read-only (mode 2). A
    ''' second save after Edit therefore takes the Update branch.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If ValidateFields() Then
                SetData()
                If m_mode = 3 Then
                    m_PutniNalog.Insert()
                Else
                    m_PutniNalog.Update()
                End If
                bIsChanged = True

                LoadData(m_PutniNalog)
            End If
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Switches to edit mode on the already loaded record, without reloading it.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        SetMode(1)
    End Sub

    ''' <summary>
    ''' Opens the company list modally. A confirmed choice sets the company and clears the contact,
    ''' so the contact cannot belong to the previous company. The vehicle is left as it was.
    ''' </summary>
    Private Sub btnListCompanies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListCompanies.Click
        Try
            Dim oList As New frm_BASE_CompanyList(1, True, False)

            If oList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_PutniNalog.COMPANY_NAME = oList.CHOSED_COMPANY_NAME
                Me.lblCompanyName.Text = oList.CHOSED_COMPANY_NAME


                m_PutniNalog.COMPANY_ID = oList.CHOSED_COMPANY_ID
                m_PutniNalog.CONTACT_ID = Nothing
                m_PutniNalog.CONTACT_NAME = ""
                Me.lblContact.Text = ""
            End If
            ' The list is disposed whether or not the user confirmed.
            oList.Dispose()

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by both copy menu items. It copies the text of whichever control opened the context
    ''' menu. Passing False to SetDataObject means the clipboard data is not kept after the
    ''' application exits.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim oItem As ToolStripMenuItem = sender
            Dim oCms As ContextMenuStrip = oItem.Owner

            Clipboard.SetDataObject(oCms.SourceControl.Text, False)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears the field under the context menu by resetting both its ID and label. The early exit
    ''' ignores the command in read-only mode, in addition to the menu item being disabled in that
    ''' mode.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        If m_mode = 2 Then Exit Sub
        Dim oItem As ToolStripMenuItem = sender
        Dim oCms As ContextMenuStrip = oItem.Owner

        ' Clearing the company resets only COMPANY_ID and its label. The contact and vehicle keep
        ' their values.
        If oCms.SourceControl.Equals(lblCompanyName) Then
            m_PutniNalog.COMPANY_ID = 0
            Me.lblCompanyName.Text = ""
        ElseIf oCms.SourceControl.Equals(lblContact) Then
            m_PutniNalog.CONTACT_ID = Nothing
            Me.lblContact.Text = ""
        ElseIf oCms.SourceControl.Equals(lblVozilo) Then
            m_PutniNalog.VOZILO_ID = 0
            Me.lblVozilo.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The contact list opens filtered by the current company. The chosen contact also overwrites
    ''' the company with the contact's own company, so both always come from the same pick.
    ''' </summary>
    Private Sub btnListContactsNarucitelj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListContacts.Click
        Dim oList As frm_BASE_ContactList
        Try


            oList = New frm_BASE_ContactList(m_PutniNalog.COMPANY_ID, m_PutniNalog.COMPANY_NAME, True)
            If oList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_PutniNalog.CONTACT_NAME = oList.CHOSED_CONTACT_NAME

                Me.lblContact.Text = oList.CHOSED_CONTACT_NAME
                m_PutniNalog.CONTACT_ID = oList.CHOSED_CONTACT_ID

                m_PutniNalog.COMPANY_NAME = oList.CHOSED_COMPANY_NAME
                Me.lblCompanyName.Text = oList.CHOSED_COMPANY_NAME
                m_PutniNalog.COMPANY_ID = oList.CHOSED_COMPANY_ID

            End If

            oList.Dispose()
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Close runs the FormClosing handler, so read-only mode closes at once and the other modes ask
    ''' first.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close() ' trigers frm_closing event
    End Sub

    ''' <summary>
    ''' Right-click opens the form's context menu at the label's top-left corner. That makes the
    ''' label the menu's SourceControl, which the copy and clear handlers read. Left-click opens the
    ''' company detail for the stored COMPANY_ID.
    ''' </summary>
    Private Sub lblCompanyNameNarucitelj_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblCompanyName.MouseClick
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Me.ContextMenuStrip.Show(CType(sender, Control), New Point(0, 0))
            ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
                DRATATO.mod_Functions.ShowCompanyDetail(Me.m_PutniNalog.COMPANY_ID)
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same right/left click split as the company label, here for the contact detail.
    ''' </summary>
    Private Sub lblContactyName_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblContact.MouseClick
        Try

            If e.Button = Windows.Forms.MouseButtons.Right Then
                Me.ContextMenuStrip.Show(CType(sender, Control), New Point(0, 0))
            ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
                DRATATO.mod_Functions.ShowContactDetail(Me.m_PutniNalog.CONTACT_ID, 2, False)
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A vehicle can be chosen only after a company, because the resource list is opened for that
    ''' company's ID and name.
    ''' </summary>
    Private Sub btnListVozila_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListVozila.Click
        Dim oList As frm_ResourceLista
        Try
            If m_PutniNalog.COMPANY_ID = 0 Then
                MessageBox.Show("Odaberite firmu", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            oList = New frm_ResourceLista(True, 1, m_PutniNalog.COMPANY_ID, m_PutniNalog.COMPANY_NAME)
            If oList.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.lblVozilo.Text = oList.CHOSED_NAME
                m_PutniNalog.VOZILO_ID = oList.CHOSED_ID
            End If
            oList.Dispose()
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' In edit mode, Cancel reloads the record from its source through Refresh and shows it
    ''' read-only again, dropping unsaved edits. In new mode it closes the form, which goes through
    ''' the exit prompt.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If m_mode = 1 Then
            m_PutniNalog.Refresh()
            LoadData(m_PutniNalog)
        Else
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' Reloads all cost lines of the current record through the frm_PN_DB_Get dialog using action
    ''' 25 and the record ID. On success the first table of the result replaces dtTrosak. On failure
    ''' the dialog's m_bw_ErrMess is shown and the grids stay as they were.
    ''' </summary>
    Public Sub Reloadtroskovi()
        Dim oFrmDB As frm_PN_DB_Get = Nothing
        Dim ds As DataSet
        Dim dv1, dv2, dv3 As DataView
        Try
            oFrmDB = New frm_PN_DB_Get
            oFrmDB.SetAction(25, m_PutniNalog.ID)
            oFrmDB.ShowDialog()

            If oFrmDB.isOK Then
                ds = CType(oFrmDB.ResObj, DataSet)
                m_PutniNalog.dtTrosak = ds.Tables(0)
                ' Each view filters the same table by cost type. With rows of type 1, 2, 2 and 3,
                ' the transport grid shows the two type 2 rows and the other-costs grid shows the
                ' single type 3 row.
                dv1 = New DataView(m_PutniNalog.dtTrosak)
                dv2 = New DataView(m_PutniNalog.dtTrosak)
                dv3 = New DataView(m_PutniNalog.dtTrosak)
                dv1.RowFilter = "PNT_TIP_ID=1"
                dv2.RowFilter = "PNT_TIP_ID=2"
                dv3.RowFilter = "PNT_TIP_ID=3"

                grdRest.DataSource = dv3
                grdTrosakPrijevoz.DataSource = dv2
            Else
                MessageBox.Show(oFrmDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' The helper dialog is disposed in both the success and the error path. An exception
            ' skips this call.
            oFrmDB.Dispose()
        Catch ex As Exception

            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reassigning DataSource in LoadData and Reloadtroskovi can raise this event again. The Exists
    ''' check keeps the PNT_TOTAL_IZNOS sum from being added twice.
    ''' </summary>
    Private Sub grdTrosakPrijevoz_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdTrosakPrijevoz.InitializeLayout
        Try
            mod_GUI.GridSettingsColors(grdTrosakPrijevoz, True)

            grdTrosakPrijevoz.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            If Not grdTrosakPrijevoz.DisplayLayout.Bands(0).Summaries.Exists("PNT_TOTAL_IZNOS") Then
                grdTrosakPrijevoz.DisplayLayout.Bands(0).Summaries.Add("PNT_TOTAL_IZNOS", Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdTrosakPrijevoz.DisplayLayout.Bands(0).Columns("PNT_TOTAL_IZNOS"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                ' Summaries(0) is the sum added just above, being the band's first summary. The
                ' format prints a value such as 1234.5 as " 1,234.50", using the current culture's
                ' separators.
                grdTrosakPrijevoz.DisplayLayout.Bands(0).Summaries(0).DisplayFormat = "{0: #,##0.00}"
                grdTrosakPrijevoz.DisplayLayout.Bands(0).Summaries(0).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdTrosakPrijevoz.DisplayLayout.Bands(0).Summaries(0).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If

            mod_GUI.GridSettingsColumns(grdTrosakPrijevoz, "PNT_OPIS_TROSKA", "Relacija", 200, 0, Infragistics.Win.HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(grdTrosakPrijevoz, "PNT_KM_SAT_START", "Brojač početak", 90, 1, Infragistics.Win.HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdTrosakPrijevoz, "PNT_KM_SAT_STOP", "Brojač kraj", 90, 2, Infragistics.Win.HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdTrosakPrijevoz, "BR_KM", "Br. km", 60, 3, Infragistics.Win.HAlign.Right, "#,##0.00")
            ' The kilometre-rate and total captions include the base currency ISO code from
            ' mod_Global.G_Postavke_DB, so they follow the configured currency.
            mod_GUI.GridSettingsColumns(grdTrosakPrijevoz, "PNT_KM_IZNOS", "Iznos " + mod_Global.G_Postavke_DB.BASE_VALUTA_ISO + " / km", 40, 4, Infragistics.Win.HAlign.Right, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdTrosakPrijevoz, "PNT_TOTAL_IZNOS", "Iznos (" + mod_Global.G_Postavke_DB.BASE_VALUTA_ISO + ")", 60, 8, Infragistics.Win.HAlign.Right, "#,##0.00")
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same setup as the transport grid: one PNT_TOTAL_IZNOS sum added once, followed by column
    ''' captions and formats. PNT_TECAJ shows six decimals.
    ''' </summary>
    Private Sub grdRest_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdRest.InitializeLayout
        Try
            mod_GUI.GridSettingsColors(grdRest, True)
            grdRest.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            If Not grdRest.DisplayLayout.Bands(0).Summaries.Exists("PNT_TOTAL_IZNOS") Then
                grdRest.DisplayLayout.Bands(0).Summaries.Add("PNT_TOTAL_IZNOS", Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdRest.DisplayLayout.Bands(0).Columns("PNT_TOTAL_IZNOS"), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdRest.DisplayLayout.Bands(0).Summaries(0).DisplayFormat = "{0: #,##0.00}"
                grdRest.DisplayLayout.Bands(0).Summaries(0).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdRest.DisplayLayout.Bands(0).Summaries(0).Appearance.TextHAlign = Infragistics.Win.HAlign.Right

            End If
            mod_GUI.GridSettingsColumns(grdRest, "PNT_OPIS_TROSKA", "Opis troška", 200, 0, Infragistics.Win.HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(grdRest, "PNT_IZNOS", "Iznos", 90, 1, Infragistics.Win.HAlign.Left, "#,##0.00")
            mod_GUI.GridSettingsColumns(grdRest, "VAL_NAZIV", "Valuta", 90, 2, Infragistics.Win.HAlign.Center, Nothing)
            mod_GUI.GridSettingsColumns(grdRest, "PNT_TECAJ", "Tečaj", 60, 3, Infragistics.Win.HAlign.Right, "#,##0.000000")
            mod_GUI.GridSettingsColumns(grdRest, "PNT_TOTAL_IZNOS", "Iznos", 60, 8, Infragistics.Win.HAlign.Right, "#,##0.00")

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the per-diem cost dialog for a new line linked to this record. The grids are reloaded
    ''' only if the dialog reports a change.
    ''' </summary>
    Private Sub btnAddDnev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim oTrosk As New frm_PN_TrosDnevnica()
            oTrosk.SetMode(3)
            oTrosk.SetPN(m_PutniNalog)

            oTrosk.ShowDialog()
            If oTrosk.ISChanged Then Reloadtroskovi()
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A transport cost needs a vehicle, so nothing opens while VOZILO_ID is 0. After the dialog
    ''' closes, a change triggers Reloadtroskovi and the dialog is disposed.
    ''' </summary>
    Private Sub btnAddPut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPut.Click
        Try
            If m_PutniNalog.VOZILO_ID = 0 Then
                MessageBox.Show("Nije odobreno korištenje vozila!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim oTrosk As New frm_PN_TrosPrijevoz()
            oTrosk.SetMode(3)
            oTrosk.SetPN(m_PutniNalog)
            oTrosk.ShowDialog()
            If oTrosk.ISChanged Then Reloadtroskovi()
            oTrosk.Dispose()
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as btnAddPut_Click for other costs, with no vehicle check.
    ''' </summary>
    Private Sub btnAddRest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRest.Click
        Try
            Dim otrosk As New frm_PN_TrosOstalo()
            otrosk.SetMode(3)
            otrosk.SetPN(m_PutniNalog)
            otrosk.ShowDialog()
            If otrosk.ISChanged Then Reloadtroskovi()
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads PNT_ID from the selected transport row, loads that cost into the transport dialog
    ''' through LoadData, and reloads the grids if it changed. A missing row or an ID of 0 exits
    ''' without opening anything.
    ''' </summary>
    Private Sub btnDetaiPut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetaiPut.Click
        Try
            If grdTrosakPrijevoz.ActiveRow Is Nothing Then Exit Sub
            Dim IDTrosak As Integer = GetValue(grdTrosakPrijevoz.ActiveRow, "PNT_ID")
            Try

                If IDTrosak = 0 Then Exit Sub
                Dim otrosk As New PN_Trosak(IDTrosak)
                Dim oFrmTrosakPuta As New frm_PN_TrosPrijevoz()
                oFrmTrosakPuta.LoadData(otrosk)
                oFrmTrosakPuta.ShowDialog()

                If oFrmTrosakPuta.ISChanged Then
                    Reloadtroskovi()
                End If
                oFrmTrosakPuta.Dispose()
            Catch ex As Exception
                Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors btnDetaiPut_Click for the other-costs grid, using the frm_PN_TrosOstalo dialog.
    ''' </summary>
    Private Sub btnDetaiRest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetaiRest.Click
        Try
            If grdRest.ActiveRow Is Nothing Then Exit Sub
            Dim IDOstalo As Integer = GetValue(grdRest.ActiveRow, "PNT_ID")

            Try

                If IDOstalo = 0 Then Exit Sub
                Dim oTrosak As New PN_Trosak(IDOstalo)
                Dim oFrmOstaloPuta As New frm_PN_TrosOstalo()
                oFrmOstaloPuta.LoadData(oTrosak)
                oFrmOstaloPuta.ShowDialog()

                If oFrmOstaloPuta.ISChanged Then
                    Reloadtroskovi()
                End If
                oFrmOstaloPuta.Dispose()
            Catch ex As Exception
                Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnAddOstalo_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles tb.SelectedTabChanged

    End Sub

    ''' <summary>
    ''' Deletes the selected transport cost only after the user answers Yes. The cost is loaded by
    ''' PNT_ID, deleted, and the grids are reloaded. Errors go through GetErrorMessage and appear as
    ''' an info box.
    ''' </summary>
    Private Sub btnDeletePut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePut.Click
        Try
            If grdTrosakPrijevoz.ActiveRow Is Nothing Then Exit Sub
            If MessageBox.Show("Jeste li sigurni da želite brisati stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

            Dim IDTrosak As Integer = GetValue(grdTrosakPrijevoz.ActiveRow, "PNT_ID")

            Dim otrosak As New PN_Trosak(IDTrosak)
            otrosak.Delete()

            Reloadtroskovi()
        Catch ex As Exception
            Windows.Forms.MessageBox.Show(Mod_Main.GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Same confirm, delete and reload flow for the selected row in the other-costs grid.
    ''' </summary>
    Private Sub btnDeleteRest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteRest.Click
        Try

            If grdRest.ActiveRow Is Nothing Then Exit Sub
            If MessageBox.Show("Jeste li sigurni da želite brisati stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

            Dim IDOstalo As Integer = GetValue(grdRest.ActiveRow, "PNT_ID")
            Dim otrosak As New PN_Trosak(IDOstalo)
            otrosak.Delete()
            Reloadtroskovi()
        Catch ex As Exception
            Windows.Forms.MessageBox.Show(Mod_Main.GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


    ''' <summary>
    ''' Right-click opens the shared context menu. Left-click opens the resource detail for the
    ''' stored VOZILO_ID.
    ''' </summary>
    Private Sub lblVozilo_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblVozilo.MouseClick

        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Me.ContextMenuStrip.Show(CType(sender, Control), New Point(0, 0))
            ElseIf e.Button = Windows.Forms.MouseButtons.Left Then

                mod_Functions.ShowResourseDetail(m_PutniNalog.VOZILO_ID)

            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Printing works only in read-only mode, so the report is built from saved data. The viewer
    ''' dialog opens only if PN_ISPIS_PutniNalog fills the report and returns True, and the report
    ''' form is disposed either way.
    ''' </summary>
    Private Sub btnPrintPN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintLoco.Click
        Try
            If Me.m_mode <> 2 Then
                Exit Sub
            End If
            Dim oFrm As frm_PN_Report
            oFrm = New frm_PN_Report

            If oFrm.PN_ISPIS_PutniNalog(oFrm.rptViewer.LocalReport, m_PutniNalog) Then
                oFrm.ShowDialog()
            End If
            oFrm.Dispose()

        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the travel-expense report in the same way, and only in read-only mode. The dialog
    ''' opens only when PN_ISPIS_PutniRacun returns True.
    ''' </summary>
    Private Sub btnPutniRacun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If Me.m_mode <> 2 Then
                Exit Sub
            End If
            Dim oFrm As frm_PN_Report
            oFrm = New frm_PN_Report

            If oFrm.PN_ISPIS_PutniRacun(oFrm.rptViewer.LocalReport, m_PutniNalog) Then
                oFrm.ShowDialog()
            End If
        Catch ex As Exception
            Call Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
