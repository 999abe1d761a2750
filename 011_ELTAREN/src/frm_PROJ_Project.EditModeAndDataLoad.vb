' Switches the project form between entry, editing and read-only layouts, and fills it from a
' project, a CRM note or an offer. SetMode stores the mode in m_mode and picks a layout. Mode 3
' also builds a fresh m_Project, which LoadNoteData and LoadOfferData then fill with links.
' LoadData takes an existing project, forces read-only mode and copies its fields into the
' controls and grids. m_Project and m_dvTasks are shared form state: the grids bind to the
' project's tables, and ReloadProjectTasks rebinds them after refetching tasks.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports DRATATO.mod_GUI

Partial Public Class frm_PROJ_Project
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Layout for entering or editing. The form becomes a narrow column 300 pixels wide, 10 pixels
    ''' shorter than the primary screen's working area and centred horizontally. Editable controls
    ''' replace their read-only label twins.
    ''' </summary>
    Public Sub SetGUI_EditMode()

        SplitContainer1.Panel2Collapsed = True

        Dim ssize = Screen.PrimaryScreen.WorkingArea

        Me.Size = New Size(310 - 10, ssize.Height - 10)
        ' On a working area 1920 pixels wide, the left edge is (1920 - 310) / 2 = 805, and the top
        ' sits 5 pixels down.
        Me.Location = New Point((ssize.Width - 310) / 2, 5)

        CancelToolStripMenuItem.Enabled = True
        pan3.Size = panMain.Size

        Pan4.Visible = False
        btnADD.Enabled = False
        btnDelete.Enabled = False
        btnDetail.Enabled = False
        btnEdit.Visible = False
        btnSave.Visible = True

        btnListUsers.Visible = True
        btnListComp.Visible = True
        btnListContacts.Visible = True
        btnListStatusi.Visible = True
        btnListOffers.Visible = True

        btnCancel.Visible = True
        btnClose.Visible = False


        ' Each picker label is shortened by the list button's width plus a 5-pixel gap, so that
        ' the label and its button together fit the text box width. lblPonuda takes its base width
        ' from lblUpit instead.
        lblUserAssign.Width = txtName.Width - btnListUsers.Width - 5
        lblCompany.Width = txtName.Width - btnListUsers.Width - 5
        lblContact.Width = txtName.Width - btnListUsers.Width - 5
        lblStatus.Width = txtName.Width - btnListUsers.Width - 5
        lblPonuda.Width = lblUpit.Width - btnListUsers.Width - 5


        ' Priority is edited through the check box here, while the DA/NE label is its read-only
        ' counterpart.
        lblHitno.Visible = False
        cbHitno.Visible = True

        SET_GUI_TEXTBOX(txtDescription, True)
        SET_GUI_TEXTBOX(txtName, True)

        SET_GUI_TEXTBOX(txtAPOSTILLE, True)
        SET_GUI_TEXTBOX(txtNumCopy, True)

        dtEnd.Visible = True
        dtStart.Visible = True
        lblDateStart.Visible = False
        lblDateStop.Visible = False

        cbEmail.Enabled = True
        cbMail.Enabled = True
        cbPouzece.Enabled = True
        cbUred.Enabled = True

        cbKurir.Enabled = True

    End Sub

    ''' <summary>
    ''' Mode 3 starts a new project, mode 1 edits the current one and mode 2 shows it read-only. Any
    ''' other value only updates m_mode and the form position. Errors are shown in a message and are
    ''' not rethrown.
    ''' </summary>
    Public Sub SetMode(mode As Integer)
        Try
            m_mode = mode
            If mode = 3 Then

                ClearControls()
                m_Project = New PROJ_Project
                ' A new project is assigned to the logged-in user and takes its type from the
                ' database settings. A status is preset only when the local default is above zero.
                m_Project.UserAssignedID = G_Korisnik_Logged.ID
                lblUserAssign.Text = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME

                m_Project.TYPE_ID = G_Postavke_DB.PRO_TYPE_ID


                If G_Postavke_LOCAL.PRO_DEFAULT_STAT_ID_PROJ > 0 Then
                    m_Project.STATUS_ID = G_Postavke_LOCAL.PRO_DEFAULT_STAT_ID_PROJ
                    lblStatus.Text = GetProjectStatusByID(m_Project.STATUS_ID)
                End If

                Me.Text = "Unos projekta"

                Me.Text = ""

                dtStart.Value = Now()
                ' The end date is today at the configured default end time with seconds zeroed.
                ' For example, a default of 16:30 gives today at 16:30:00.
                dtEnd.Value = New DateTime(Now().Year, Now().Month, Now().Day, G_Postavke_DB.PRO_DEFAULT_TIME_END.Hour, G_Postavke_DB.PRO_DEFAULT_TIME_END.Minute, 0)
                SetGUI_EditMode()

                btnUserADD.Visible = False
                btnUserDelete.Visible = False
                btnUserDetail.Visible = False
                ' The grid width still leaves room for the user buttons, even though they are
                ' hidden in this mode.
                grdUsers.Width = txtDescription.Width - btnUserADD.Width - 5


            ElseIf mode = 1 Then

                Me.Text = ""

                SetGUI_EditMode() : btnUserADD.Visible = True : btnUserDelete.Visible = True : btnUserDetail.Visible = True
                grdUsers.Width = txtDescription.Width - btnUserADD.Width - 5

            ElseIf mode = 2 Then

                Me.Text = ""
                SetGUI_ReadOnlyMode() : btnUserADD.Visible = False : btnUserDelete.Visible = False : btnUserDetail.Visible = False
                ' Read-only mode has no user buttons, so the grid takes the full description
                ' width.
                grdUsers.Width = txtDescription.Width

            End If

            SetFormPosition()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows an existing project read-only. SetMode(2) runs before ClearControls, and every field
    ''' that ClearControls blanks is refilled below from m_Project.
    ''' </summary>
    Public Sub LoadData(oProject As PROJ_Project)
        Try
            m_Project = oProject
            SetMode(2)
            ClearControls()

            Me.Text = "Projekt: " & m_Project.LABEL & "    ID: " & m_Project.ID.ToString

            txtDescription.Text = m_Project.Description

            lblCompany.Text = m_Project.COMPANY_NAME
            lblContact.Text = m_Project.CONTACT_NAME
            lblPonuda.Text = m_Project.OFFER_LABEL
            lblStatus.Text = m_Project.STATUS
            lblUpit.Text = m_Project.NOTE_LABEL
            txtName.Text = m_Project.Title
            txtAPOSTILLE.Text = m_Project.APOSTILLE
            txtNumCopy.Text = m_Project.COPY_NUM

            cbEmail.Checked = m_Project.DEL_EMAIL
            cbMail.Checked = m_Project.DEL_MAIL
            cbPouzece.Checked = m_Project.DEL_PERSONAL
            cbUred.Checked = m_Project.DEL_OFFICE
            cbKurir.Checked = m_Project.DEL_COURIER

            dtStart.Value = m_Project.Date_Start
            dtEnd.Value = m_Project.Date_End

            lblDateStart.Text = Mod_Main.DateToString(m_Project.Date_Start)
            lblDateStop.Text = Mod_Main.DateToString(m_Project.Date_End, True)


            lblUserAssign.Text = m_Project.UserAssigned


            cbHitno.Checked = m_Project.PRYORITY
            ' lblHitno mirrors the priority flag as DA or NE for the read-only view.
            If m_Project.PRYORITY Then lblHitno.Text = "DA" Else lblHitno.Text = "NE"

            ' Tasks bind through a DataView kept in m_dvTasks, while users bind directly to the
            ' project's table.
            m_dvTasks = New DataView(m_Project.dtTasks)

            grdItems.DataSource = m_dvTasks
            grdUsers.DataSource = m_Project.dtUsers

            ' The offer total and the income are shown together as "offer / income".
            lblPonPrih.Text = DoubleToString(m_Project.OFFER_TOTAL) & " / " & DoubleToString(m_Project.PRIHODI_TOLAL)

            SetCaptation()
            CheckFiles()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub LoadNoteData(oNote As CRM_Note)
        Try

            ClearControls()
            ' SetMode(3) replaces m_Project with a new project, so the note's links must be copied
            ' after this call and not before it.
            SetMode(3)

            m_Project.COMPANY_ID = oNote.CompanyID
            m_Project.CONTACT_ID = oNote.ContactID
            m_Project.NOTE_ID = oNote.NoteID
            m_Project.OFFER_ID = oNote.OFFER_ID
            lblPonuda.Text = oNote.OFFER_LABEL
            lblCompany.Text = oNote.CompanyName
            lblContact.Text = oNote.ContactName
            lblUpit.Text = oNote.LABEL
            ' The description comes from the newly created project, not from the note.
            txtDescription.Text = m_Project.Description

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub LoadOfferData(oOffer As FIN_Offer)
        Try

            ClearControls()
            SetMode(3)

            m_Project.COMPANY_ID = oOffer.COMPANY_ID
            m_Project.CONTACT_ID = oOffer.CONTACT_ID
            ' The offer's UPIT_ID fills the project's NOTE_ID link.
            m_Project.NOTE_ID = oOffer.UPIT_ID

            m_Project.OFFER_ID = oOffer.ID

            lblPonuda.Text = oOffer.OFFER_LABEL

            lblCompany.Text = oOffer.COMPANY_NAME
            lblContact.Text = oOffer.CONTACT_NAME
            lblUpit.Text = oOffer.UPIT_LABEL
            txtDescription.Text = m_Project.Description


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Refetches the tasks and builds a fresh DataView, so the grid binds to whatever dtTasks now
    ''' holds. UpdateData then commits pending grid edits to that source.
    ''' </summary>
    Public Sub ReloadProjectTasks()
        Try
            m_Project.GetProjectTasks()
            m_dvTasks = New DataView(m_Project.dtTasks)
            grdItems.DataSource = m_dvTasks
            grdItems.UpdateData()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Only the description, title, assigned-user and company fields are blanked. Every other
    ''' control keeps its value until a caller overwrites it.
    ''' </summary>
    Public Sub ClearControls()
        Try
            txtDescription.Text = "" : txtName.Text = "" : lblUserAssign.Text = "" : lblCompany.Text = ""

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class
