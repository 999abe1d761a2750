' Builds, switches, fills and reads back the partner card. SetMode sets the window title and a new
' BASE_Company only for CREATE_NEW_RECORD, then calls SetGUI with edit on for CREATE_NEW_RECORD
' and EDIT_DATA. LoadData stores the company, calls SetMode, fills every control and, for a
' positive ID, the contact, group and site grids. SetData goes the other way: it checks the name,
' then copies the trimmed control values back into m_Company.
Partial Public Class frm_BASE_Company_FOOL
    Inherits System.Windows.Forms.Form

    ' The partner card's own members: open, show, edit and read back a company.

    Public Sub New(Optional ByVal bCloseAfterInsert As Boolean = False)
        InitializeComponent()
        m_CLOSE_AVTER_INSERT = bCloseAfterInsert
        ' Because m_ListBussID is created in the constructor, it is already an empty list when
        ' SetMode or LoadData first run.
        m_ListBussID = New List(Of Integer)
    End Sub

    Public Sub SetMode(ByVal mode As Integer)
        m_mode = mode
        Try
            If mode = G_enumFormMode.CREATE_NEW_RECORD Then
                ' Both parts are upper-cased and joined by a dash with two spaces after it; other
                ' modes leave the title as it was.
                Me.Text = mod_Language.SetControlStatic("Novi unos", "BASE_MODE_INSERT_TITLE", False).ToUpper & " -  " & mod_Language.SetControlStatic("Partner", "BASE_COMPANY", False).ToUpper
                m_Company = New BASE_Company
                SetGUI(True)
            Else
                ' Only EDIT_DATA opens the fields here, and VIEW_DATA_STATIC or any other value
                ' gives the view layout. On the site card, by contrast, every mode except
                ' VIEW_DATA_STATIC edits.
                SetGUI(mode = G_enumFormMode.EDIT_DATA)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>Shows the company (read with its data set by frm_BASE_DB_Get action 140) in view mode.</summary>
    Public Sub LoadData(ByVal oCompany As BASE_Company, Optional ByVal iMODE As Integer = G_enumFormMode.VIEW_DATA_STATIC)
        Try
            m_Company = oCompany
            ' As on the site card, SetMode with CREATE_NEW_RECORD replaces m_Company right after
            ' it is set to oCompany, while the controls are still filled from oCompany.
            SetMode(iMODE)
            lblTitle.Text = oCompany.CompanyName
            txtCompanyName.Text = oCompany.CompanyName
            txtOIB.Text = oCompany.OIB
            txtMB.Text = oCompany.COMPANY_MB
            txtZiro.Text = oCompany.ACCOUNT_NUMBER
            txtStreet.Text = oCompany.ADDRES_STREET
            cmbTown.Text = oCompany.ADDRESS_CITY
            cmbZIP.Text = oCompany.ADDRES_POSTALCODE
            cmbState.Text = oCompany.ADDRES_COUNTRY
            txtStreet_Delivery.Text = oCompany.ADDRES_STREET_DELIVERY
            cmbTown_Delivery.Text = oCompany.ADDRESS_CITY_DELIVERY
            cmbZIP_Delivery.Text = oCompany.ADDRES_POSTALCODE_DELIVERY
            cmbState_Delivery.Text = oCompany.ADDRES_COUNTRY_DELIVERY
            txtPhone.Text = oCompany.PHONE
            txtFAX.Text = oCompany.FAX
            txtMail.Text = oCompany.EMAIL
            lblMail.Text = oCompany.EMAIL
            txtWEB.Text = oCompany.WEB
            lblWEB.Text = oCompany.WEB
            txtDescription.Text = oCompany.DESCRIPTION
            txtPoslovnaJedinica.Text = oCompany.SIFRA_POSLOVNE_JEDINICE
            ' The two numeric editors take COMP_RABAT and ODGODA_PLACANJA as they are, and SetData
            ' reads them back through Val.
            neRabat.Value = oCompany.COMP_RABAT
            neOdgodaPlacanja.Value = oCompany.ODGODA_PLACANJA
            cbCOMPANY_IS_GDPR.Checked = oCompany.COMPANY_IS_GDPR
            lblCOMPANY_IS_GDPR.Text = If(oCompany.COMPANY_IS_GDPR, "DA", "NE")
            lblUserAssign.Text = ""
            If Not oCompany.DS_COMPANY Is Nothing AndAlso oCompany.DS_COMPANY.Tables(0).Columns.Contains("USER_ASSIGNED_TO") Then
                lblUserAssign.Text = GetStringValue(oCompany.DS_COMPANY.Tables(0).Rows(0), "USER_ASSIGNED_TO")
            End If
            ' The info label reads BLOKIRAN only for a blocked company and is emptied otherwise,
            ' so a card that is loaded again drops the mark.
            lbl_COMPANY_INFO.Text = If(oCompany.COMP_IS_BLOCKED, "BLOKIRAN", "")
            If oCompany.Company_ID > 0 Then
                Dim oDB As New DAL_DB_BASE_MODUL(G_ConString)
                grdContacts.DataSource = oDB.BASE_Contacts_GetByCompanyID(oCompany.Company_ID)
                grdItems.DataSource = oDB.BASE_BUSSINES_GetByCompanyID(oCompany.Company_ID)
                ' LoadSites repeats the positive-ID check itself, so it can also be called alone
                ' after a site changes.
                LoadSites()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub SetGUI(ByVal bEdit As Boolean)
        ' Autocomplete for the city, postcode and country combos is set up only when entering edit
        ' mode; switching back to view does not remove it.
        If bEdit Then SetAutoCompleteCityZipCountry()
        PonistiToolStripMenuItem.Enabled = bEdit
        btnEdit.Visible = Not bEdit
        btnClose.Visible = Not bEdit
        btnSave.Visible = bEdit
        btnCancel.Visible = bEdit
        btnListUsers.Visible = bEdit
        btnListDistributer.Visible = bEdit
        ' Every text editor and combo is switched through these two arrays, so a new field follows
        ' the mode only if it is added to one of them.
        For Each txt As Infragistics.Win.UltraWinEditors.UltraTextEditor In New Infragistics.Win.UltraWinEditors.UltraTextEditor() {txtCompanyName, txtOIB, txtMB, txtZiro, txtStreet, txtStreet_Delivery, txtPhone, txtFAX, txtMail, txtWEB, txtDescription, txtPoslovnaJedinica}
            SET_GUI_TEXTBOX(txt, bEdit, False, False)
        Next
        For Each cmb As Infragistics.Win.UltraWinEditors.UltraComboEditor In New Infragistics.Win.UltraWinEditors.UltraComboEditor() {cmbTown, cmbZIP, cmbState, cmbTown_Delivery, cmbZIP_Delivery, cmbState_Delivery}
            SET_GUI_COMBO(cmb, bEdit, True)
        Next
        SET_GUI_NUMERIC_EDITOR(neRabat, bEdit, True)
        SET_GUI_NUMERIC_EDITOR(neOdgodaPlacanja, bEdit, False)
        txtMail.Visible = bEdit
        txtWEB.Visible = bEdit
        lblMail.Visible = Not bEdit
        lblWEB.Visible = Not bEdit
        cbCOMPANY_IS_GDPR.Visible = bEdit
        lblCOMPANY_IS_GDPR.Visible = Not bEdit
        ' Focus goes to the name field in edit mode and to Close in view mode; the CType to
        ' Control gives both branches of If one type.
        Me.ActiveControl = If(bEdit, CType(txtCompanyName, Control), btnClose)
    End Sub

    ''' <summary>Copies the fields into m_Company; a partner without a name is refused.</summary>
    Public Sub SetData()
        ' The check runs before any field is copied, so a missing name leaves m_Company unchanged.
        ' The name box gets focus, and the exception carries the message to the caller.
        If txtCompanyName.Text.Trim = "" Then
            txtCompanyName.Focus()
            Throw New Exception("Unesite naziv partnera!")
        End If
        m_Company.CompanyName = txtCompanyName.Text.Trim
        m_Company.OIB = txtOIB.Text.Trim
        m_Company.COMPANY_MB = txtMB.Text.Trim
        m_Company.ACCOUNT_NUMBER = txtZiro.Text.Trim
        m_Company.ADDRES_STREET = txtStreet.Text.Trim
        m_Company.ADDRESS_CITY = cmbTown.Text.Trim
        m_Company.ADDRES_POSTALCODE = cmbZIP.Text.Trim
        m_Company.ADDRES_COUNTRY = cmbState.Text.Trim
        m_Company.ADDRES_STREET_DELIVERY = txtStreet_Delivery.Text.Trim
        m_Company.ADDRESS_CITY_DELIVERY = cmbTown_Delivery.Text.Trim
        m_Company.ADDRES_POSTALCODE_DELIVERY = cmbZIP_Delivery.Text.Trim
        m_Company.ADDRES_COUNTRY_DELIVERY = cmbState_Delivery.Text.Trim
        m_Company.PHONE = txtPhone.Text.Trim
        m_Company.FAX = txtFAX.Text.Trim
        m_Company.EMAIL = txtMail.Text.Trim
        m_Company.WEB = txtWEB.Text.Trim
        m_Company.DESCRIPTION = txtDescription.Text.Trim
        m_Company.SIFRA_POSLOVNE_JEDINICE = txtPoslovnaJedinica.Text.Trim
        m_Company.COMP_RABAT = CDec(Val(neRabat.Value))
        ' Val reads the editor value as a Double, and CInt rounds halves to even, so 2.5 becomes 2
        ' and 3.5 becomes 4.
        m_Company.ODGODA_PLACANJA = CInt(Val(neOdgodaPlacanja.Value))
        m_Company.COMPANY_IS_GDPR = cbCOMPANY_IS_GDPR.Checked
        ' ModifiedOn is stamped with the local time on every successful call, even when no field
        ' changed.
        m_Company.ModifiedOn = Now
    End Sub

End Class
