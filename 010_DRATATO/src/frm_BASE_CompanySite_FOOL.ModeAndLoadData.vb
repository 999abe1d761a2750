' Switches the site card between view and edit and fills it from a company. LoadData stores the
' company in m_Company, calls SetMode, then copies each property into its control. For a company
' with a positive ID, it also fills the contact and group grids and starts the file count. SetMode
' creates an empty BASE_Company only for CREATE_NEW_RECORD, then picks the read-only layout for
' VIEW_DATA_STATIC and the edit layout for every other mode. Because SetMode runs first, the text
' LoadData writes lands in controls already locked or opened for the chosen mode.
Partial Public Class frm_BASE_CompanySite_FOOL
    Inherits System.Windows.Forms.Form

    ' The site card's own members: show a site (a company with a head company) and switch to edit.

    Public Sub SetMode(ByVal mode As Integer)
        m_mode = mode
        ' Only CREATE_NEW_RECORD replaces m_Company, which is why the partner card's
        ' btnSiteAdd_Click calls this first and then fills HEAD_COMPANY_ID on the fresh object.
        If mode = G_enumFormMode.CREATE_NEW_RECORD Then m_Company = New BASE_Company
        ' Any mode other than VIEW_DATA_STATIC, such as CREATE_NEW_RECORD or EDIT_DATA, gets the
        ' edit layout.
        If mode = G_enumFormMode.VIEW_DATA_STATIC Then
            SetGUI_ReadOnlyMode()
        Else
            SetGUI_EditMode()
        End If
    End Sub

    Private Sub SetGUI_EditMode()
        ' In edit mode Edit and Close are hidden, while Save, Cancel and the two list buttons are
        ' shown, and the undo menu item is enabled.
        PonistiToolStripMenuItem.Enabled = True
        btnEdit.Visible = False
        btnClose.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnListUsers.Visible = True
        btnListDistributer.Visible = True
        ' Every field SetGUI_ReadOnlyMode locks is opened again.
        For Each txt As TextBoxBase In New TextBoxBase() {txtWEB, txtMail, txtDescription, txtFAX, txtCompanyName, txtStreet, txtTown, txtZIP, txtState, txtStreet_Delivery, txtTown_Delivery, txtZIP_Delivery, txtState_Delivery, txtPhone}
            txt.ReadOnly = False
            txt.BackColor = Var_Color_Mode_Edit
            txt.Font = Var_Font_Mode_Edit
        Next
        lblCOMPANY_IS_GDPR.Visible = False
        cbCOMPANY_IS_GDPR.Visible = True
        ' These two fields are opened through SET_GUI_TEXTBOX rather than in the loop above.
        SET_GUI_TEXTBOX(txtPoslovnaJedinica, True, False, False)
        SET_GUI_TEXTBOX(txtGLN, True, False, False)
        ' Mail and web appear as editable boxes in edit mode and as labels otherwise; LoadData
        ' gives both forms the same text.
        txtMail.Visible = True
        txtWEB.Visible = True
        lblMail.Visible = False
        lblWEB.Visible = False
        Me.ActiveControl = txtCompanyName
    End Sub

    ''' <summary>Shows the site read by frm_BASE_DB_Get action 140, in view mode.</summary>
    Public Sub LoadData(ByVal oCompany As BASE_Company, Optional ByVal iMODE As Integer = G_enumFormMode.VIEW_DATA_STATIC)
        Try
            m_Company = oCompany
            ' SetMode runs before any control is filled. With CREATE_NEW_RECORD it swaps m_Company
            ' for a new object, so the fields below still show oCompany while m_Company no longer
            ' refers to it.
            SetMode(iMODE)
            lblTitle.Text = oCompany.CompanyName
            txtCompanyName.Text = oCompany.CompanyName
            lblCompanyMain.Text = oCompany.HeadCompanyName
            txtStreet.Text = oCompany.ADDRES_STREET
            txtTown.Text = oCompany.ADDRESS_CITY
            txtZIP.Text = oCompany.ADDRES_POSTALCODE
            txtState.Text = oCompany.ADDRES_COUNTRY
            txtStreet_Delivery.Text = oCompany.ADDRES_STREET_DELIVERY
            txtTown_Delivery.Text = oCompany.ADDRESS_CITY_DELIVERY
            txtZIP_Delivery.Text = oCompany.ADDRES_POSTALCODE_DELIVERY
            txtState_Delivery.Text = oCompany.ADDRES_COUNTRY_DELIVERY
            txtGLN.Text = oCompany.GLN
            txtMail.Text = oCompany.EMAIL
            lblMail.Text = oCompany.EMAIL
            txtWEB.Text = oCompany.WEB
            lblWEB.Text = oCompany.WEB
            txtPhone.Text = oCompany.PHONE
            txtFAX.Text = oCompany.FAX
            txtPoslovnaJedinica.Text = oCompany.SIFRA_POSLOVNE_JEDINICE
            txtDescription.Text = oCompany.DESCRIPTION
            cbCOMPANY_IS_GDPR.Checked = oCompany.COMPANY_IS_GDPR
            ' The view label shows DA or NE, mirroring the checkbox used in edit mode.
            lblCOMPANY_IS_GDPR.Text = If(oCompany.COMPANY_IS_GDPR, "DA", "NE")
            ' Cleared first, so a company without DS_COMPANY, or without a USER_ASSIGNED_TO
            ' column, shows no assignee. When the column is present, the value is read from the
            ' first row of the first table.
            lblUserAssign.Text = ""
            If Not oCompany.DS_COMPANY Is Nothing AndAlso oCompany.DS_COMPANY.Tables(0).Columns.Contains("USER_ASSIGNED_TO") Then
                lblUserAssign.Text = GetStringValue(oCompany.DS_COMPANY.Tables(0).Rows(0), "USER_ASSIGNED_TO")
            End If
            ' The grids and the file count need a stored company; with an ID of 0 or less they
            ' keep whatever they showed before.
            If oCompany.Company_ID > 0 Then
                Dim oDB As New DAL_DB_BASE_MODUL(G_ConString)
                grdContacts.DataSource = oDB.BASE_Contacts_GetByCompanyID(oCompany.Company_ID)
                grdItems.DataSource = oDB.BASE_BUSSINES_GetByCompanyID(oCompany.Company_ID)
                CheckFiles()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

End Class
