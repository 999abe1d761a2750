' Code for a user-editing form: it confirms before closing, styles its panels, labels and tab
' control from shared colour settings, and builds the rights grid. CreateRights_DataSource binds a
' new NAME/TITLE/VALUE table to grdRights and then calls CreateValueList, which needs that bound
' VALUE column to exist. It then adds one row per permission, skipping groups whose licence or
' setting flags are off. m_mode drives both the close prompt and whether rights come from m_User
' or all start as False.
Imports DRATATO
Imports DRATATO.mod_GUI

Partial Public Class frm_SER_EQ_User
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every close attempt, including the one started by Escape in frm_KeyDown, so the
    ''' confirmation also guards keyboard exits.
    ''' </summary>
    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Mode 2 closes with no question. Every other mode asks for confirmation, and the close
        ' goes ahead only when the user answers OK.
        If m_mode <> 2 Then
            If MessageBox.Show(mod_Language.SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
                ' Setting Cancel keeps the form open with its unsaved edits intact. Cancel and
                ' closing the box both count as not OK.
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the translated static strings first, then applies the shared colour scheme. No handler
    ''' wraps these steps, so an exception in any of them stops the method before m_FORM_LOADED is
    ''' set.
    ''' </summary>
    Private Sub uctrlNewUser_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LoadStaticStrings()

        'Bojanje formi
        'Bojanje formi - start--------------------------------------------------------------
        pan1.BackColor = Var_Color_PanelBackground
        ' All six panels share the panel background colour so the tab pages look uniform.
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        Pan5.BackColor = Var_Color_PanelBackground
        Pan4.BackColor = Var_Color_PanelBackground
        pan6.BackColor = Var_Color_PanelBackground

        ' The form itself uses the separate form background colour.
        BackColor = Var_Color_FormBackground

        ' The selected and active tabs use the title colour; active uses both BackColor and
        ' BackColor2, presumably so a gradient stays one solid colour. The tab strip background
        ' matches the form.
        Me.UltraTabControl1.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
        Me.UltraTabControl1.ActiveTabAppearance.BackColor = Var_Color_TitleBackground
        Me.UltraTabControl1.ActiveTabAppearance.BackColor2 = Var_Color_TitleBackground
        Me.UltraTabControl1.Appearance.BackColor = Var_Color_FormBackground

        lblTitle.BackColor = Var_Color_TitleBackground
        lblTitle.ForeColor = Var_Color_FontColor

        'Podesava stil LINK labele
        SET_GUI_LABEL_LINK(lblMail, False)
        ' Both mail labels get link styling. Below, they and the value labels are also given the
        ' read-only background colour, marking them as display fields rather than inputs.
        SET_GUI_LABEL_LINK(lblMail2, False)

        ' These labels are styled as value labels with the same False argument used for the link
        ' labels.
        SET_GUI_LABEL_VALUE(lblActivity, False)
        SET_GUI_LABEL_VALUE(lblAdmin, False)
        SET_GUI_LABEL_VALUE(lblUSR_IS_EMPLOYEE, False)
        SET_GUI_LABEL_VALUE(lblOcupation, False)
        SET_GUI_LABEL_VALUE(lblOrganizationUnit, False)

        ' The second title label repeats the colours of lblTitle so both headers match.
        lblTitle1.BackColor = Var_Color_TitleBackground
        lblTitle1.ForeColor = Var_Color_FontColor

        ' Explicit read-only colours are set after the SET_GUI_LABEL_* calls, so they override any
        ' background those helpers applied.
        lblMail.BackColor = Var_Color_Mode_ReadOnly
        lblMail2.BackColor = Var_Color_Mode_ReadOnly

        lblOcupation.BackColor = Var_Color_Mode_ReadOnly
        lblActivity.BackColor = Var_Color_Mode_ReadOnly
        lblUSR_IS_EMPLOYEE.BackColor = Var_Color_Mode_ReadOnly
        lblOrganizationUnit.BackColor = Var_Color_Mode_ReadOnly
        ' Set last, so it is True only after every styling step above has finished without an
        ' exception.
        m_FORM_LOADED = True
    End Sub

    ''' <summary>
    ''' Escape closes the form, which still passes through MyFormClosing and its confirmation. Every
    ''' other key goes to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        Else
            '%APC SHOW
            ShowPrecaci(e)
        End If

    End Sub

    ''' <summary>
    ''' Each call replaces m_dtPrava with a new table, so rows from earlier calls are dropped. The
    ''' grid shows one row per right the current licence and settings allow. A failure anywhere is
    ''' reported in a message box and leaves the rows added so far.
    ''' </summary>
    Public Sub CreateRights_DataSource()
        Try
            ' VALUE is typed Boolean so that it matches the True/False keys of the DA/NE value
            ' list.
            m_dtPrava = New DataTable
            m_dtPrava.Columns.Add("NAME", GetType(System.String))
            m_dtPrava.Columns.Add("TITLE", GetType(System.String))
            m_dtPrava.Columns.Add("VALUE", GetType(System.Boolean))
            ' The table must be bound before CreateValueList runs, because that method looks up
            ' the grid's VALUE column, which exists only once the grid has a data source.
            grdRights.DataSource = m_dtPrava

            ' The value list is attached while the table is still empty. Rows added afterwards
            ' appear in the bound grid with the drop-down already in place.
            CreateValueList()

            'Admin
            Dim drTemp As DataRow
            ' Each right follows the same pattern: new row, add to the table, then set NAME (the
            ' key), TITLE (the caption shown) and VALUE.
            drTemp = m_dtPrava.NewRow
            ' The row is added before its fields are filled. The bound grid therefore sees the row
            ' first and then each cell change.
            m_dtPrava.Rows.Add(drTemp)
            drTemp.Item("NAME") = "USR_IS_ADMIN"
            drTemp.Item("TITLE") = "Administrator"
            ' In mode 3 every right starts as False and m_User is never read, so this method does
            ' not touch m_User in that mode. In any other mode each value is copied from the
            ' matching m_User property.
            If m_mode = 3 Then
                drTemp.Item("VALUE") = False
            Else
                drTemp.Item("VALUE") = m_User.IsAdmin
            End If

            'Administracija korisnika
            'PRIK5
            drTemp = m_dtPrava.NewRow
            m_dtPrava.Rows.Add(drTemp)
            drTemp.Item("NAME") = "USR_CAN_ADMINISTRATE_USERS"
            drTemp.Item("TITLE") = "Administracija korisnika"
            If m_mode = 3 Then
                drTemp.Item("VALUE") = False
            Else
                drTemp.Item("VALUE") = m_User.USR_CAN_ADMINISTRATE_USERS
            End If

            'PRIK6
            drTemp = m_dtPrava.NewRow
            m_dtPrava.Rows.Add(drTemp)
            drTemp.Item("NAME") = "USR_CAN_ADMINISTRATE_COMPANIES_CONTACTS"
            drTemp.Item("TITLE") = "Administracija firmi i kontakata"
            If m_mode = 3 Then
                drTemp.Item("VALUE") = False
            Else
                drTemp.Item("VALUE") = m_User.USR_CAN_ADMINISTRATE_COMPANIES_CONTACTS
            End If

            'PRIK7
            drTemp = m_dtPrava.NewRow
            m_dtPrava.Rows.Add(drTemp)
            drTemp.Item("NAME") = "USR_CAN_VIEW_USER_FINANCIAL_DATA"
            drTemp.Item("TITLE") = "Dostupnost financijskih podataka korisnika"
            If m_mode = 3 Then
                drTemp.Item("VALUE") = False
            Else
                drTemp.Item("VALUE") = m_User.USR_CAN_VIEW_USER_FINANCIAL_DATA
            End If

            'PRIK8
            drTemp = m_dtPrava.NewRow
            m_dtPrava.Rows.Add(drTemp)
            drTemp.Item("NAME") = "USR_CAN_IMPORT_COMPANY_CONTACTS_EXCEL"
            drTemp.Item("TITLE") = "Uvoz firmi/kontakata iz excel datoteke"
            If m_mode = 3 Then
                drTemp.Item("VALUE") = False
            Else
                drTemp.Item("VALUE") = m_User.USR_CAN_IMPORT_COMPANY_CONTACTS_EXCEL
            End If

            'PRIK8
            drTemp = m_dtPrava.NewRow
            m_dtPrava.Rows.Add(drTemp)
            drTemp.Item("NAME") = "USR_CAN_EXPORT_TO_EXCELL"
            drTemp.Item("TITLE") = "Izvoz liste u excel datoteku"
            If m_mode = 3 Then
                drTemp.Item("VALUE") = False
            Else
                drTemp.Item("VALUE") = m_User.USR_CAN_EXPORT_TO_EXCELL
            End If

            'PRIK24
            If G_LicenceStruct.IS_CRM_Registered Then
                ' Added only with the CRM licence. Unlike the six rows above, which are always
                ' present, each block from here on depends on a licence or setting flag.
                drTemp = m_dtPrava.NewRow
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_VIEW_ALL_CORESPONDATION"
                drTemp.Item("TITLE") = "Pregled cijele komunikacije"
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_VIEW_ALL_CORESPONDATION
                End If
            End If

            'USR_CAN_PROJECT_MODULE_VIEW
            If G_LicenceStruct.IS_ProjectManagment_Registered Then
                ' Added only when the project-management licence is registered.
                drTemp = m_dtPrava.NewRow
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_PROJECT_MODULE_VIEW"
                drTemp.Item("TITLE") = "Dostupnost 'Projekt modula'"
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_PROJECT_MODULE_VIEW
                End If
            End If

            '----------------------------------------------------------------------------------------------
            '----------------------------------------------------------------------------------------------
            'PRODAJA
            '----------------------------------------------------------------------------------------------
            '----------------------------------------------------------------------------------------------
            If G_LicenceStruct.IS_Prodaja_Registered Or
                G_LicenceStruct.IS_Servis_Registered Or
                G_LicenceStruct.IS_Maloprodaja_Registered Or
                G_LicenceStruct.IS_Blagajna_Registered Then

                'računi
                drTemp = m_dtPrava.NewRow
                ' These three bill rows appear with any of Prodaja, Servis, Maloprodaja or
                ' Blagajna. With only Blagajna licensed, these rows appear but the sales block
                ' below does not.
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_ADMINISTRATE_BILLS"
                ' The caption changes with the Blagajna licence but NAME does not, so the stored
                ' key is the same either way. For example, with Blagajna on, the title reads
                ' "Administracija računa i blagajničkih upatnica"; with it off, just
                ' "Administracija računa".
                If G_LicenceStruct.IS_Blagajna_Registered Then
                    drTemp.Item("TITLE") = "Administracija računa i blagajničkih upatnica"
                Else
                    drTemp.Item("TITLE") = "Administracija računa"
                End If

                ' The value comes from the same property whichever caption was chosen.
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_ADMINISTRATE_BILLS
                End If

                ' Same caption switch as the row above, for viewing all bills.
                drTemp = m_dtPrava.NewRow
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_VIEW_ALL_BILLS"
                If G_LicenceStruct.IS_Blagajna_Registered Then
                    drTemp.Item("TITLE") = "Pregled svih računa i blagajničkih upatnica"
                Else
                    drTemp.Item("TITLE") = "Pregled svih računa"
                End If

                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_VIEW_ALL_BILLS
                End If

                ' Same caption switch again, for bills of the current day.
                drTemp = m_dtPrava.NewRow
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_VIEW_CURRENT_DAY_BILLS"
                If G_LicenceStruct.IS_Blagajna_Registered Then
                    drTemp.Item("TITLE") = "Pregled računa i blagajničkih upatnica tekućeg dana"
                Else
                    drTemp.Item("TITLE") = "Pregled računa tekućeg dana"
                End If

                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_VIEW_CURRENT_DAY_BILLS
                End If
            End If

            ' Unlike the bills group, this group leaves out Blagajna. Worked count: with only
            ' Prodaja licensed, no reservations and both RS flags off, the grid gets 6 base rows,
            ' 3 bill rows and these 8 rows, 17 in total.
            If G_LicenceStruct.IS_Prodaja_Registered Or
                G_LicenceStruct.IS_Servis_Registered Or
                G_LicenceStruct.IS_Maloprodaja_Registered Then
                ' Module-access row for sales, shown under the same three licences.
                drTemp = m_dtPrava.NewRow
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_VIEW_PRODAJA_MODUL"
                drTemp.Item("TITLE") = "Dostupnost modula 'Prodaje'"
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_VIEW_PRODAJA_MODUL
                End If

                ' Viewing bills across all points of sale and devices is a separate right from
                ' USR_CAN_VIEW_ALL_BILLS above.
                drTemp = m_dtPrava.NewRow
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_VIEW_ALL_NP_PP_BILLS"
                drTemp.Item("TITLE") = "Pregled računa na svim prodajnim mjestima / naplatnim uređajima"
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_VIEW_ALL_NP_PP_BILLS
                End If

                ' Offers have separate administrate and view-all rights. Each is read from its own
                ' m_User property.
                drTemp = m_dtPrava.NewRow
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_ADMINISTRATE_OFFERS"
                drTemp.Item("TITLE") = "Administracija ponuda"
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_ADMINISTRATE_OFFERS
                End If

                drTemp = m_dtPrava.NewRow
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_VIEW_ALL_OFFERS"
                drTemp.Item("TITLE") = "Pregled svih ponuda"
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_VIEW_ALL_OFFERS
                End If

                ' Row for administering sales orders, under the same licence group.
                drTemp = m_dtPrava.NewRow
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_ADMINISTRATE_SO"
                drTemp.Item("TITLE") = "Administracija prodajnih naloga"
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_ADMINISTRATE_SO
                End If

                ' Administering articles is kept apart from the purchase-price visibility row that
                ' follows.
                drTemp = m_dtPrava.NewRow
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_ADMINISTRATE_ARTICALS"
                drTemp.Item("TITLE") = "Administracija artikala"
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_ADMINISTRATE_ARTICALS
                End If

                drTemp = m_dtPrava.NewRow
                m_dtPrava.Rows.Add(drTemp)
                ' The row key is USR_CAN_VIEW_ARTICALS, but its value comes from
                ' m_User.USR_CAN_VIEW_ARTICAL_NAB_PRICE. Code that looks rows up by NAME must use
                ' this key.
                drTemp.Item("NAME") = "USR_CAN_VIEW_ARTICALS"
                drTemp.Item("TITLE") = "Pregled nabavne cijene artikla"
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_VIEW_ARTICAL_NAB_PRICE
                End If

                ' Access to recap reports is the last right in the sales group.
                drTemp = m_dtPrava.NewRow
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_VIEW_REKAP_REPORTS"
                drTemp.Item("TITLE") = "Dostupnost rekapitulacijskih izvještaja"
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_VIEW_REKAP_REPORTS
                End If
            End If

            'KAmpanje
            If G_LicenceStruct.IS_Campaigns_Registered Then
                '----------------------------------------------------------------------------------------------
                'CAmpaigns
                '----------------------------------------------------------------------------------------------
                drTemp = m_dtPrava.NewRow
                ' Added only with the campaigns licence.
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_VIEW_CAMPAIGN_MODUL"
                drTemp.Item("TITLE") = "Dostupnost 'Modula kampanja'"
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_VIEW_CAMPAIGN_MODUL
                End If
            End If

            If G_LicenceStruct.IS_Proizvodnja_Registered Then
                '----------------------------------------------------------------------------------------------
                'PRODUKCIJA
                '----------------------------------------------------------------------------------------------
                drTemp = m_dtPrava.NewRow
                ' Added only with the manufacturing licence.
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_VIEW_MANUFACTURE_MODUL"
                drTemp.Item("TITLE") = "Dostupnost 'Modula proizvodnje'"
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_VIEW_MANUFACTURE_MODUL
                End If
            End If

            ' Either the BackOffice or the Robno licence adds three warehouse rows: module access,
            ' warehouse administration and goods receipts.
            If G_LicenceStruct.IS_BackOffice_Registered Or G_LicenceStruct.IS_Robno_Registered Then
                '----------------------------------------------------------------------------------------------
                'SKLADISTA
                '----------------------------------------------------------------------------------------------
                drTemp = m_dtPrava.NewRow
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_VIEW_WAREHOUSE_MODUL"
                drTemp.Item("TITLE") = "Dostupnost 'Modula skladišta'"
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_VIEW_WAREHOUSE_MODUL
                End If


                ' Administering warehouses is separate from the module-access row just above.
                drTemp = m_dtPrava.NewRow
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_ADMINISTRATE_WAREHOUSE"
                drTemp.Item("TITLE") = "Administracija skladišta"
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_ADMINISTRATE_WAREHOUSE
                End If


                ' Row for goods receipts, the third warehouse right.
                drTemp = m_dtPrava.NewRow
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_ADMINISTRATE_PRIMKE"
                drTemp.Item("TITLE") = "Administracija primki"
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_ADMINISTRATE_PRIMKE
                End If

            End If

            '----------------------------------------------------------------------------------------------
            'PUTNI NALOZI
            '----------------------------------------------------------------------------------------------
            If G_LicenceStruct.IS_PutniNalozi_Registered Then
                ' The travel-order licence adds two rows: administering travel orders and viewing
                ' all of them.
                drTemp = m_dtPrava.NewRow
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_ADMINISTRATE_PUTNI_NALOG"
                drTemp.Item("TITLE") = "Administracija putnih naloga"
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_ADMINISTRATE_PUTNI_NALOG
                End If

                ' Viewing all travel orders is a separate right from administering them.
                drTemp = m_dtPrava.NewRow
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_VIEW_ALL_PUTNI_NALOG"
                drTemp.Item("TITLE") = "Pregled svih putnih naloga"
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_VIEW_ALL_PUTNI_NALOG
                End If
            End If

            '----------------------------------------------------------------------------------------------
            'REZERVACIJE
            '----------------------------------------------------------------------------------------------
            If G_Postavke_LOCAL.HAVE_RESERVATIONS Then

                ' Gated by the local setting G_Postavke_LOCAL rather than a licence, so two
                ' installs with the same licence can show different rows.
                drTemp = m_dtPrava.NewRow
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_DELETE_REZERVATION"
                drTemp.Item("TITLE") = "Dozvola brisanja rezervacija"
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_DELETE_REZERVATION
                End If
            End If

            '----------------------------------------------------------------------------------------------
            'SERVIS
            '----------------------------------------------------------------------------------------------
            If (G_LicenceStruct.IS_Servis_Registered) Then

                'PRIK1
                drTemp = m_dtPrava.NewRow
                ' Only Servis adds this row, although Servis also turns on the bills and sales
                ' groups above.
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_VIEW_ALL_SN"
                drTemp.Item("TITLE") = "Pregled svih servisnih naloga"
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_VIEW_ALL_SN
                End If

            End If

            'PRIJAVE ODJAVE
            If G_LicenceStruct.IS_Servis_Registered Or
                G_Postavke_DB.RS_MODULE_SMJENE_ACTIVE Or
                G_Postavke_DB.RS_MODULE_ACTIVE Then

                ' Shown if Servis is licensed or either RS module flag from G_Postavke_DB is on.
                ' For example, a database with RS_MODULE_SMJENE_ACTIVE set shows this row even
                ' without Servis.
                drTemp = m_dtPrava.NewRow
                m_dtPrava.Rows.Add(drTemp)
                drTemp.Item("NAME") = "USR_CAN_ADMINISTRATE_PRIJAVE_ODJAVE"
                drTemp.Item("TITLE") = "Administracija prijava / odjava rada na operacijama"
                If m_mode = 3 Then
                    drTemp.Item("VALUE") = False
                Else
                    drTemp.Item("VALUE") = m_User.USR_CAN_ADMINISTRATE_PRIJAVE_ODJAVE
                End If
            End If

        Catch ex As Exception
            ' Any exception ends row building early. The message shows the caption translated for
            ' BASE_ERROR.
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Restricts the grid's VALUE cells to a two-item drop-down. Because it reads the VALUE column
    ''' of band 0, it works only once grdRights is bound to a table that has that column.
    ''' </summary>
    Public Sub CreateValueList()
        Try
            ' A new list is built on every call and stored in valDaNe, replacing any earlier
            ' instance.
            valDaNe = New Infragistics.Win.ValueList
            ' The Boolean keys match the column's data type, so a stored False shows as "NE" and
            ' True as "DA".
            valDaNe.ValueListItems.Add(False, "NE")
            valDaNe.ValueListItems.Add(True, "DA")
            ' DropDownList style allows only the listed items, not free text, so a cell can hold
            ' only True or False.
            grdRights.DisplayLayout.Bands(0).Columns("VALUE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
            grdRights.DisplayLayout.Bands(0).Columns("VALUE").ValueList = valDaNe

        Catch ex As Exception
            ' If the grid is not yet bound, the VALUE column lookup throws and the error is shown
            ' here instead of reaching the caller.
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
