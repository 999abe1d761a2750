' Holds the company/site form's load-time styling, its copy of edited fields into m_Company, and
' its switch into a read-only view. On load, LoadStaticStrings sets the button tooltips, then
' colours and fonts come from shared Var_Color_ and Var_Font_ settings. SetData reads every text
' box, trimmed, plus the GDPR checkbox into m_Company, and stamps the creation and modification
' times. SetGUI_ReadOnlyMode locks the text boxes, swaps the mail and web boxes for link labels,
' and leaves only Edit and Close visible. LoadStaticStrings and SetData report any exception in a
' message box instead of passing it on.
Partial Public Class frm_BASE_CompanySite_FOOL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Escape closes the form and returns at once. Every other key is passed with its event args to
    ''' Mod_Main.ShowPrecaci, so the rest of the form's key handling is shared through that module.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        Else
            Call Mod_Main.ShowPrecaci(e)
        End If
    End Sub

    Private Sub uctrlNewCompany_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Tooltips are set first. If that fails, a message box is shown and the load continues
        ' with the styling below.
        Call Me.LoadStaticStrings()


        lblTitle.BackColor = Var_Color_TitleBackground
        lblTitle.ForeColor = Var_Color_FontColor

        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground

        SplitContainer2.Panel1.BackColor = Var_Color_PanelBackground
        SplitContainer2.Panel2.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_FormBackground

        lblTitle1.BackColor = Var_Color_TitleBackground
        lblTitle2.BackColor = Var_Color_TitleBackground
        lblTitle3.BackColor = Var_Color_TitleBackground
        lblTitle5.BackColor = Var_Color_TitleBackground

        lblTitle1.ForeColor = Var_Color_FontColor
        lblTitle2.ForeColor = Var_Color_FontColor
        lblTitle3.ForeColor = Var_Color_FontColor
        lblTitle5.ForeColor = Var_Color_FontColor

        lblMail.Font = Var_Font_LinkLabel
        lblWEB.Font = Var_Font_LinkLabel
        lblUserAssign.Font = Var_Font_LinkLabel

        ' The link labels and the main-company and distributer labels only ever get the read-only
        ' colour here, whatever mode the form is in later.
        lblMail.BackColor = Var_Color_Mode_ReadOnly
        lblWEB.BackColor = Var_Color_Mode_ReadOnly
        lblUserAssign.BackColor = Var_Color_Mode_ReadOnly

        lblCompanyMain.BackColor = Var_Color_Mode_ReadOnly
        lblDistributer.BackColor = Var_Color_Mode_ReadOnly


        grdItems.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
        ' The grids pair the read-only background with the edit-mode font.
        grdItems.Font = Var_Font_Mode_Edit

        grdContacts.DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
        grdContacts.Font = Var_Font_Mode_Edit

        ' The GDPR label is initialised through SET_GUI_LABEL_VALUE with False before any company
        ' data is shown.
        Call SET_GUI_LABEL_VALUE(lblCOMPANY_IS_GDPR, False)

    End Sub

    Public Sub LoadStaticStrings()

        ' Note(s): 28.05.2011.: Hard-coded values are not localized.

        Try

            tt_INFO.SetToolTip(btnEdit, "Izmjena naloga (F6)")
            tt_INFO.SetToolTip(btnSave, "Spremanje naloga (F9)")
            tt_INFO.SetToolTip(btnClose, "Zatvaranje (Esc)")
            tt_INFO.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")

        Catch ex As Exception

            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    Public Sub SetData()

        ' An exception from any control read or property assignment stops the copy at that point.
        ' Fields assigned before it keep their new values, later ones keep their old values, and
        ' the caller is not told.
        Try

            m_Company.CompanyName = txtCompanyName.Text.Trim
            m_Company.CompanyName = txtCompanyName.Text.Trim
            m_Company.ADDRES_STREET = txtStreet.Text.Trim()
            m_Company.ADDRESS_CITY = txtTown.Text.Trim
            m_Company.ADDRES_POSTALCODE = txtZIP.Text.Trim
            m_Company.ADDRES_COUNTRY = txtState.Text.Trim

            m_Company.GLN = txtGLN.Text.Trim

            m_Company.ADDRES_STREET_DELIVERY = txtStreet_Delivery.Text.Trim
            m_Company.ADDRESS_CITY_DELIVERY = txtTown_Delivery.Text.Trim
            m_Company.ADDRES_POSTALCODE_DELIVERY = txtZIP_Delivery.Text.Trim
            m_Company.ADDRES_COUNTRY_DELIVERY = txtState_Delivery.Text.Trim

            m_Company.EMAIL = txtMail.Text.Trim
            m_Company.PHONE = txtPhone.Text.Trim
            m_Company.FAX = txtFAX.Text.Trim
            m_Company.WEB = txtWEB.Text.Trim
            m_Company.SIFRA_POSLOVNE_JEDINICE = txtPoslovnaJedinica.Text.Trim

            m_Company.DESCRIPTION = txtDescription.Text.Trim

            ' Both stamps come from separate calls to Now, so they can differ slightly. Each call
            ' to SetData overwrites CreatedOn as well as ModifiedOn.
            m_Company.CreatedOn = Now
            m_Company.ModifiedOn = Now

            ' The value is taken from the checkbox even when read-only mode has hidden it, so
            ' whatever state it holds is still copied.
            m_Company.COMPANY_IS_GDPR = cbCOMPANY_IS_GDPR.Checked

        Catch ex As Exception

            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally

        End Try

    End Sub


    Public Sub SetGUI_ReadOnlyMode()

        ' Keyboard focus goes to Close rather than to a text box that can no longer be edited.
        Me.ActiveControl = btnClose

        SplitContainer1.Panel2Collapsed = False

        lblUserAssign.Width = lblMail.Width
        lblDistributer.Width = lblMail.Width

        PonistiToolStripMenuItem.Enabled = False

        ' pan1 fills panMain beside pan3 with a 5-pixel gap. For example, with panMain 900 wide
        ' and pan3 250 wide, pan1 becomes 645 wide and as tall as panMain.
        pan1.Size = New Size(panMain.Width - pan3.Width - 5, panMain.Height)
        pan3.Visible = True
        ' Only the height is forced, to 658; the current width is kept.
        Me.Size = New Size(Me.Size.Width, 658)

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True

        'SetMode -> Read Only
        btnListUsers.Visible = False
        btnListDistributer.Visible = False

        txtWEB.BorderStyle = BorderStyle.Fixed3D
        txtWEB.BackColor = Var_Color_Mode_ReadOnly
        txtWEB.ReadOnly = True
        txtWEB.Font = Var_Font_Mode_ReadOnly


        txtMail.BorderStyle = BorderStyle.Fixed3D
        txtMail.BackColor = Var_Color_Mode_ReadOnly
        txtMail.ReadOnly = True
        txtMail.Font = Var_Font_Mode_ReadOnly

        ' The mail and web boxes are hidden and replaced by their link labels. Their read-only
        ' styling above only shows if other code makes them visible again.
        txtMail.Visible = False
        txtWEB.Visible = False
        lblWEB.Visible = True
        lblMail.Visible = True

        txtDescription.BorderStyle = BorderStyle.Fixed3D
        txtDescription.BackColor = Var_Color_Mode_ReadOnly
        txtDescription.ReadOnly = True
        txtDescription.Font = Var_Font_Mode_ReadOnly

        txtFAX.BorderStyle = BorderStyle.Fixed3D
        txtFAX.BackColor = Var_Color_Mode_ReadOnly
        txtFAX.ReadOnly = True
        txtFAX.Font = Var_Font_Mode_ReadOnly

        txtCompanyName.BorderStyle = BorderStyle.Fixed3D
        txtCompanyName.BackColor = Var_Color_Mode_ReadOnly
        txtCompanyName.ReadOnly = True
        txtCompanyName.Font = Var_Font_Mode_ReadOnly

        txtStreet.BorderStyle = BorderStyle.Fixed3D
        txtStreet.BackColor = Var_Color_Mode_ReadOnly
        txtStreet.ReadOnly = True
        txtStreet.Font = Var_Font_Mode_ReadOnly

        txtTown.BorderStyle = BorderStyle.Fixed3D
        txtTown.BackColor = Var_Color_Mode_ReadOnly
        txtTown.ReadOnly = True
        txtTown.Font = Var_Font_Mode_ReadOnly

        txtZIP.BorderStyle = BorderStyle.Fixed3D
        txtZIP.BackColor = Var_Color_Mode_ReadOnly
        txtZIP.ReadOnly = True
        txtZIP.Font = Var_Font_Mode_ReadOnly

        txtState.BorderStyle = BorderStyle.Fixed3D
        txtState.BackColor = Var_Color_Mode_ReadOnly
        txtState.ReadOnly = True
        txtState.Font = Var_Font_Mode_ReadOnly


        txtStreet_Delivery.BorderStyle = BorderStyle.Fixed3D
        txtStreet_Delivery.BackColor = Var_Color_Mode_ReadOnly
        txtStreet_Delivery.ReadOnly = True
        txtStreet_Delivery.Font = Var_Font_Mode_ReadOnly

        txtTown_Delivery.BorderStyle = BorderStyle.Fixed3D
        txtTown_Delivery.BackColor = Var_Color_Mode_ReadOnly
        txtTown_Delivery.ReadOnly = True
        txtTown_Delivery.Font = Var_Font_Mode_ReadOnly

        txtZIP_Delivery.BorderStyle = BorderStyle.Fixed3D
        txtZIP_Delivery.BackColor = Var_Color_Mode_ReadOnly
        txtZIP_Delivery.ReadOnly = True
        txtZIP_Delivery.Font = Var_Font_Mode_ReadOnly

        txtState_Delivery.BorderStyle = BorderStyle.Fixed3D
        txtState_Delivery.BackColor = Var_Color_Mode_ReadOnly
        txtState_Delivery.ReadOnly = True
        txtState_Delivery.Font = Var_Font_Mode_ReadOnly

        txtPhone.BorderStyle = BorderStyle.Fixed3D
        txtPhone.BackColor = Var_Color_Mode_ReadOnly
        txtPhone.ReadOnly = True
        txtPhone.Font = Var_Font_Mode_ReadOnly

        ' This local flag drives the remaining controls from one edit-mode value. With False, the
        ' GDPR label shows and the checkbox hides, and the same value goes to SET_GUI_TEXTBOX for
        ' the business-unit and GLN boxes.
        Dim TMP_IS_EDIT_MODE As Boolean = False

        lblCOMPANY_IS_GDPR.Visible = Not TMP_IS_EDIT_MODE
        cbCOMPANY_IS_GDPR.Visible = TMP_IS_EDIT_MODE

        Call SET_GUI_TEXTBOX(txtPoslovnaJedinica, TMP_IS_EDIT_MODE, False, False)
        Call SET_GUI_TEXTBOX(txtGLN, TMP_IS_EDIT_MODE, False, False)
    End Sub

End Class
