' Copies what the user edited on this form into the m_User object so the object reflects the
' screen before anything else uses it. SetUser first reads the plain text boxes, combo boxes and
' check boxes, then the transport-related fields. It then walks the m_dtPrava rights table and
' sets the matching permission property on m_User for each row. It calls grdRights.UpdateData
' before reading that table, so the rights loop must come after that call. Any exception is shown
' to the user in a message box rather than passed on to the caller.
Partial Public Class frm_BASE_User
    Inherits System.Windows.Forms.Form

#Region " Declarations "

#End Region

#Region "Functions"
    ''' <summary>
    ''' Fills m_User field by field in a fixed order inside one Try block. If an assignment throws,
    ''' the remaining assignments are skipped, so m_User can end up partly updated: earlier
    ''' properties hold the new screen values and later ones keep their old values. The caller gets
    ''' no return value or exception that would tell it this happened.
    ''' </summary>
    Public Sub SetUser()
        Try
            ' Text boxes in this first group are copied exactly as typed, with no trimming, so
            ' leading or trailing spaces in the password, name or contact fields are stored as
            ' entered.
            m_User.password = txtPassword.Text
            m_User.username = txtUserName.Text
            m_User.USR_SIFRA = txtSifra.Text
            m_User.USR_TITULA = txtTitula.Text
            m_User.USR_TITULA_SUFIX = txtTitula_SUFIX.Text
            m_User.USR_SPECIJALIZACIJA = txtSpecijalizacija.Text
            m_User.USR_LICENCA = txtLicenca.Text
            m_User.Description = txtDescription.Text
            m_User.FAX = txtFAX.Text
            m_User.Email = txtMail.Text
            m_User.EmailAlternative = txtMail2.Text
            m_User.PhoneMobile = txtMob.Text
            m_User.FIRST_NAME = txtName.Text
            m_User.Street = txtStreet.Text
            m_User.LAST_NAME = txtSurname.Text
            m_User.PhoneWork = txtTelBuss.Text
            m_User.PhoneHome = txtTelPrvate.Text
            ' Town, ZIP and country come from combo boxes, whose Value goes through GetStringValue
            ' before being trimmed. Unlike the text boxes above, surrounding spaces are removed
            ' here, so a value of " Zagreb " is stored as "Zagreb".
            m_User.Town = GetStringValue(cmbTown.Value).Trim
            m_User.ZIP = GetStringValue(cmbZIP.Value).Trim
            m_User.Country = GetStringValue(cmbState.Value).Trim
            m_User.OIB = txtOIB.Text
            m_User.OZNAKA = txtOznaka.Text
            ' Check box states are copied directly as Booleans, so an unchecked box clears the
            ' flag on m_User rather than leaving its earlier value.
            m_User.USR_IS_ACTIVE = cbActivity.Checked
            m_User.USR_IS_EMPLOYEE = cbUSR_IS_EMPLOYEE.Checked
            m_User.USR_SHOW_IN_REZERVACIJE_MODUL = cbUSR_SHOW_IN_REZERVACIJE_MODUL.Checked

            'TRANSPORT
            m_User.USR_TRAN_LAN_PREV = txtUSR_TRAN_LAN_PREV.Text.Trim
            m_User.USR_TRAN_LAN_TUMAC = txtUSR_TRAN_LAN_TUMAC.Text.Trim
            m_User.USR_TRAN_PRICE_OBRACUN = txtUSR_TRAN_PRICE_OBRACUN.Text.Trim
            m_User.USR_TRAN_SOFTVARE = txtUSR_TRAN_SOFTVARE.Text.Trim
            m_User.USR_TRAN_SPEC = txtUSR_TRAN_SPEC.Text.Trim
            m_User.USR_TRAN_SUD = txtUSR_TRAN_SUD.Text.Trim
            m_User.USR_TRAN_USM = txtUSR_TRAN_USM.Text.Trim
            ' The numeric-edit controls are read through their Text string. If the target property
            ' is numeric, Visual Basic converts the string implicitly. Text that cannot be
            ' converted raises an exception, which jumps to the Catch block and skips every
            ' assignment after it, including all of the rights.
            m_User.USR_TRAN_PRICE_BASE = neUSR_TRAN_PRICE_BASE.Text
            m_User.USR_TRAN_PRICE_LEK = neUSR_TRAN_PRICE_LEK.Text
            m_User.USR_TRAN_PRICE_LEK_OV = neUSR_TRAN_PRICE_LEK_OV.Text
            m_User.USR_TRAN_PRICE_OV = neUSR_TRAN_PRICE_OV.Text
            m_User.USR_TRAN_PRICE_USM = neUSR_TRAN_PRICE_USM.Text
            m_User.USR_TRAN_KVALITETA = neUSR_TRAN_KVALITETA.Text
            m_User.USR_TRAN_POUZDANOST = neUSR_TRAN_POUZDANOST.Text
            m_User.USR_TRAN_TOCNOST = neUSR_TRAN_TOCNOST.Text
            m_User.USR_TRAN_FORMATIRANJE = neUSR_TRAN_FORMATIRANJE.Text
            ' Written last in the transport group, so it is only reached when every preceding
            ' price and rating conversion succeeded.
            m_User.USR_TRAN_IZJAVA = cbUSR_TRAN_IZJAVA.Checked

            'Prava
            grdRights.UpdateData()
            ' Each row is tested against the names in the ElseIf chain from top to bottom, and at
            ' most one property is set per row. A row whose NAME matches none of the names changes
            ' nothing. A right with no row in the table keeps whatever value m_User already had.
            ' If two rows share a NAME, the later row wins because it is assigned last. An empty
            ' table leaves every right unchanged.
            For i = 0 To m_dtPrava.Rows.Count - 1
                If GetValue(m_dtPrava.Rows(i), "NAME") = "USR_IS_ADMIN" Then
                    ' The VALUE cell is assigned straight to the property, so it is converted to
                    ' the property's type. For example, a VALUE of True sets IsAdmin to True. A
                    ' value that cannot be converted throws and stops the loop, leaving the
                    ' remaining rows unapplied.
                    m_User.IsAdmin = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_VIEW_ALL_CORESPONDATION" Then
                    m_User.USR_CAN_VIEW_ALL_CORESPONDATION = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_PROJECT_MODULE_VIEW" Then
                    m_User.USR_CAN_PROJECT_MODULE_VIEW = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_VIEW_CAMPAIGN_MODUL" Then
                    m_User.USR_CAN_VIEW_CAMPAIGN_MODUL = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_VIEW_MANUFACTURE_MODUL" Then
                    m_User.USR_CAN_VIEW_MANUFACTURE_MODUL = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_VIEW_WAREHOUSE_MODUL" Then
                    m_User.USR_CAN_VIEW_WAREHOUSE_MODUL = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_VIEW_ALL_OFFERS" Then
                    m_User.USR_CAN_VIEW_ALL_OFFERS = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_VIEW_ALL_BILLS" Then
                    m_User.USR_CAN_VIEW_ALL_BILLS = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_ADMINISTRATE_OFFERS_BILLS" Then
                    m_User.USR_CAN_ADMINISTRATE_OFFERS_BILLS = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_ADMINISTRATE_WAREHOUSE" Then
                    m_User.USR_CAN_ADMINISTRATE_WAREHOUSE = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_VIEW_USER_FINANCIAL_DATA" Then
                    m_User.USR_CAN_VIEW_USER_FINANCIAL_DATA = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_IMPORT_COMPANY_CONTACTS_EXCEL" Then
                    m_User.USR_CAN_IMPORT_COMPANY_CONTACTS_EXCEL = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_EXPORT_TO_EXCELL" Then
                    m_User.USR_CAN_EXPORT_TO_EXCELL = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_VIEW_ALL_PUTNI_NALOG" Then
                    m_User.USR_CAN_VIEW_ALL_PUTNI_NALOG = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_ADMINISTRATE_PUTNI_NALOG" Then
                    m_User.USR_CAN_ADMINISTRATE_PUTNI_NALOG = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_ADMINISTRATE_OFFERS" Then
                    m_User.USR_CAN_ADMINISTRATE_OFFERS = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_ADMINISTRATE_BILLS" Then
                    m_User.USR_CAN_ADMINISTRATE_BILLS = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_ADMINISTRATE_SO" Then
                    m_User.USR_CAN_ADMINISTRATE_SO = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_VIEW_REKAP_REPORTS" Then
                    m_User.USR_CAN_VIEW_REKAP_REPORTS = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_VIEW_CURRENT_DAY_BILLS" Then
                    m_User.USR_CAN_VIEW_CURRENT_DAY_BILLS = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_ADMINISTRATE_ARTICALS" Then
                    m_User.USR_CAN_ADMINISTRATE_ARTICALS = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_VIEW_ARTICALS" Then
                    m_User.USR_CAN_VIEW_ARTICAL_NAB_PRICE = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_ADMINISTRATE_PRIMKE" Then
                    m_User.USR_CAN_ADMINISTRATE_PRIMKE = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_VIEW_ALL_NP_PP_BILLS" Then
                    m_User.USR_CAN_VIEW_ALL_NP_PP_BILLS = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_VIEW_PRODAJA_MODUL" Then
                    m_User.USR_CAN_VIEW_PRODAJA_MODUL = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_DELETE_REZERVATION" Then
                    m_User.USR_CAN_DELETE_REZERVATION = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_VIEW_ALL_SN" Then
                    m_User.USR_CAN_VIEW_ALL_SN = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_ADMINISTRATE_PRIJAVE_ODJAVE" Then
                    m_User.USR_CAN_ADMINISTRATE_PRIJAVE_ODJAVE = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_ADMINISTRATE_USERS" Then
                    m_User.USR_CAN_ADMINISTRATE_USERS = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CAN_ADMINISTRATE_COMPANIES_CONTACTS" Then
                    m_User.USR_CAN_ADMINISTRATE_COMPANIES_CONTACTS = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_OPTO_VIEW_ALL_OU" Then
                    ' Names matched here and below use the USR_OPTO, USR_REZ, USR_CLAN and USR_FIS
                    ' prefixes, so they must appear in NAME exactly as written here to take
                    ' effect.
                    m_User.USR_OPTO_VIEW_ALL_OU = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_REZ_CAN_ADMINISTRATE" Then
                    m_User.USR_REZ_CAN_ADMINISTRATE = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_REZ_CAN_VIEW_ALL" Then
                    m_User.USR_REZ_CAN_VIEW_ALL = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_CLAN_VIEW_ALL_MEMBERS" Then
                    m_User.USR_CLAN_VIEW_ALL_MEMBERS = GetValue(m_dtPrava.Rows(i), "VALUE")
                ElseIf GetValue(m_dtPrava.Rows(i), "NAME") = "USR_FIS_ALLOW" Then
                    ' Last branch of the chain. Any right name added to the table needs its own
                    ' ElseIf branch here, or its row is silently ignored.
                    m_User.USR_FIS_ALLOW = GetValue(m_dtPrava.Rows(i), "VALUE")
                End If
            Next
        Catch ex As Exception
            ' The exception message is shown with a caption obtained from SetControlStatic, then
            ' swallowed. Execution leaves SetUser normally, so whoever calls it and then saves
            ' m_User may save a partly updated user.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region


End Class
