' Runs the user-editing form's lifecycle and builds its rights grid. On load it applies the shared
' colour settings to panels, tabs and labels. CreateRights_DataSource fills a three-column
' DataTable (NAME, TITLE, VALUE) bound to grdRights, with one row per permission. Which rows exist
' depends on licence flags in G_LicenceStruct and settings in G_Postavke_LOCAL and G_Postavke_DB;
' each VALUE is read from an m_User property unless m_mode is 3, when every VALUE starts False.
' Closing asks for confirmation whenever m_mode is not 2, and Escape goes through the same prompt.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Partial Public Class frm_BASE_User
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for every close, including the one started by Escape in frm_KeyDown. When m_mode is 2
    ''' the form closes without asking; in any other mode the user must answer OK to leave without
    ''' saving.
    ''' </summary>
    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_mode = 2 Then
            'ok
        ElseIf Not (MessageBox.Show(SetControlStatic("Izlaz bez snimanja promjena?", "MESSAGE_EXIT_WITHOUT_SAVING", False), "Info", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK) Then
            ' Any answer other than OK, including closing the message box, sets Cancel, so the
            ' form stays open with its edits intact.
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Order matters here: static strings are loaded first, then colours and label styles are
    ''' applied, and m_FORM_LOADED is set only as the very last step.
    ''' </summary>
    Private Sub uctrlNewUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadStaticStrings()
        '----- USER COLORS ------
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        pan3.BackColor = Var_Color_PanelBackground
        Pan5.BackColor = Var_Color_PanelBackground
        Pan4.BackColor = Var_Color_PanelBackground
        pan6.BackColor = Var_Color_PanelBackground
        pan7.BackColor = Var_Color_PanelBackground

        Me.BackColor = Var_Color_FormBackground

        ' Selected and active tabs use the title colour, with both gradient ends set for the
        ' active one, while the tab control's base appearance uses the form background, so the
        ' current tab stands out from the rest.
        Me.UltraTabControl1.SelectedTabAppearance.BackColor = Var_Color_TitleBackground
        Me.UltraTabControl1.ActiveTabAppearance.BackColor = Var_Color_TitleBackground
        Me.UltraTabControl1.ActiveTabAppearance.BackColor2 = Var_Color_TitleBackground
        Me.UltraTabControl1.Appearance.BackColor = Var_Color_FormBackground

        ' APPEARANCE AND STYLE
        ' lblTitle
        lblTitle.BackColor = Var_Color_TitleBackground
        ' These title colours come from the same shared settings as lblTitle1 further down, so
        ' both headers look identical.
        lblTitle.ForeColor = Var_Color_FontColor

        ' SET LABELS AS LINK
        SET_GUI_LABEL_LINK(lblMail, False)
        SET_GUI_LABEL_LINK(lblMail2, False)

        SET_GUI_LABEL_VALUE(lblActivity, False)
        SET_GUI_LABEL_VALUE(lblUSR_IS_EMPLOYEE, False)
        SET_GUI_LABEL_VALUE(lblUSR_SHOW_IN_REZERVACIJE_MODUL, False)

        SET_GUI_LABEL_VALUE(lblOcupation, False)
        SET_GUI_LABEL_VALUE(lblOrganizationUnit, False)
        SET_GUI_LABEL_VALUE(lblUSR_TRAN_IZJAVA, False)

        lblTitle1.BackColor = Var_Color_TitleBackground
        lblTitle1.ForeColor = Var_Color_FontColor

        ' Because this is set last, it stays False while the handler above is still running, and
        ' it also stays False if any earlier step throws out of Load.
        m_FORM_LOADED = True

    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape calls Close, which raises FormClosing and so still shows the unsaved-changes
        ' prompt unless m_mode is 2; every other key is handed to ShowPrecaci.
        If (e.KeyCode = Keys.Escape) Then
            Close()
        Else
            ShowPrecaci(e)
        End If
    End Sub
#Region "Dgrid Rights"

    ''' <summary>
    ''' Rebuilds the rights table from scratch on every call and replaces the grid's data source, so
    ''' edits made in the grid before a second call are discarded. Rows are appended in a fixed
    ''' order: six base rights first, then groups that depend on licences or settings. Example: with
    ''' no licence flags, no reservations and no RS or FIS settings the grid shows exactly six rows;
    ''' with only the Robno licence it shows twelve, because the article and warehouse groups add
    ''' three rows each.
    ''' </summary>
    Sub CreateRights_DataSource()
        Try
            ' Three columns: NAME holds the right's key, TITLE the text shown to the user, and
            ' VALUE the Boolean that is edited through the DA/NE list.
            m_dtPrava = New DataTable()
            m_dtPrava.Columns.Add("NAME", GetType(String))
            m_dtPrava.Columns.Add("TITLE", GetType(String))
            m_dtPrava.Columns.Add("VALUE", GetType(Boolean))

            ' Binding happens before any row exists. The grid therefore already has its band and
            ' VALUE column when CreateValueList styles it, and each row added afterwards shows up
            ' in the grid directly.
            grdRights.DataSource = m_dtPrava

            CreateValueList()

            Dim oRow As DataRow

            '----------------------------------- EVENTUALNO DODATNA PRAVA ZA POJEDINA NAPREDNA PODRUČJA APLIKACIJE ---------------------------------------
            oRow = m_dtPrava.NewRow()
            m_dtPrava.Rows.Add(oRow)
            oRow.Item("NAME") = "USR_IS_ADMIN"
            oRow.Item("TITLE") = "Administrator"

            ' When m_mode is 3, no existing user value is read and the right starts as False;
            ' every other mode copies the flag from m_User. The same pattern repeats for every row
            ' below.
            If m_mode <> 3 Then
                oRow.Item("VALUE") = m_User.IsAdmin
            Else
                oRow.Item("VALUE") = False
            End If


            oRow = m_dtPrava.NewRow()
            m_dtPrava.Rows.Add(oRow)
            oRow.Item("NAME") = "USR_CAN_ADMINISTRATE_USERS"
            oRow.Item("TITLE") = "Administracija korisnika"

            If m_mode <> 3 Then
                oRow.Item("VALUE") = m_User.USR_CAN_ADMINISTRATE_USERS
            Else
                oRow.Item("VALUE") = False
            End If

            oRow = m_dtPrava.NewRow()
            m_dtPrava.Rows.Add(oRow)
            oRow.Item("NAME") = "USR_CAN_ADMINISTRATE_COMPANIES_CONTACTS"
            oRow.Item("TITLE") = "Administracija firmi i kontakata"

            If m_mode <> 3 Then
                oRow.Item("VALUE") = m_User.USR_CAN_ADMINISTRATE_COMPANIES_CONTACTS
            Else
                oRow.Item("VALUE") = False
            End If

            oRow = m_dtPrava.NewRow()
            m_dtPrava.Rows.Add(oRow)
            oRow.Item("NAME") = "USR_CAN_VIEW_USER_FINANCIAL_DATA"
            oRow.Item("TITLE") = "Dostupnost financijskih podataka korisnika"

            If m_mode <> 3 Then
                oRow.Item("VALUE") = m_User.USR_CAN_VIEW_USER_FINANCIAL_DATA
            Else
                oRow.Item("VALUE") = False
            End If

            oRow = m_dtPrava.NewRow()
            m_dtPrava.Rows.Add(oRow)
            oRow.Item("NAME") = "USR_CAN_IMPORT_COMPANY_CONTACTS_EXCEL"
            oRow.Item("TITLE") = "Uvoz firmi/kontakata iz excel datoteke"

            If m_mode <> 3 Then
                oRow.Item("VALUE") = m_User.USR_CAN_IMPORT_COMPANY_CONTACTS_EXCEL
            Else
                oRow.Item("VALUE") = False
            End If

            oRow = m_dtPrava.NewRow()
            m_dtPrava.Rows.Add(oRow)
            oRow.Item("NAME") = "USR_CAN_EXPORT_TO_EXCELL"
            oRow.Item("TITLE") = "Izvoz liste u excel datoteku"

            If m_mode <> 3 Then
                oRow.Item("VALUE") = m_User.USR_CAN_EXPORT_TO_EXCELL
            Else
                oRow.Item("VALUE") = False
            End If



            ' From here on, a row appears only if its licence or setting is active, so row count
            ' and positions vary between installations. Code that reads the table back has to find
            ' rights by NAME, not by row index.
            If G_LicenceStruct.IS_CRM_Registered Then
                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_VIEW_ALL_CORESPONDATION"
                oRow.Item("TITLE") = "Pregled cijele komunikacije"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_VIEW_ALL_CORESPONDATION
                Else
                    oRow.Item("VALUE") = False
                End If
            End If

            If G_LicenceStruct.IS_ProjectManagment_Registered Then
                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_PROJECT_MODULE_VIEW"
                oRow.Item("TITLE") = "Dostupnost 'Projekt modula'"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_PROJECT_MODULE_VIEW
                Else
                    oRow.Item("VALUE") = False
                End If
            End If

            ' VB's Or evaluates every operand, and any one of these four licences is enough to add
            ' all three bill rights.
            If (G_LicenceStruct.IS_Prodaja_Registered Or G_LicenceStruct.IS_Servis_Registered Or G_LicenceStruct.IS_Maloprodaja_Registered Or G_LicenceStruct.IS_Blagajna_Registered) Then
                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_ADMINISTRATE_BILLS"
                ' With the Blagajna licence the title also mentions cash receipts; otherwise the
                ' shorter title is used. The next two bill rows make the same choice. Example:
                ' Prodaja alone gives three bill rows with the short titles.
                If G_LicenceStruct.IS_Blagajna_Registered Then
                    oRow.Item("TITLE") = "Administracija računa i blagajničkih upatnica"
                Else
                    oRow.Item("TITLE") = "Administracija računa"
                End If


                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_ADMINISTRATE_BILLS
                Else
                    oRow.Item("VALUE") = False
                End If

                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_VIEW_ALL_BILLS"
                If G_LicenceStruct.IS_Blagajna_Registered Then
                    oRow.Item("TITLE") = "Pregled svih računa i blagajničkih upatnica"
                Else
                    oRow.Item("TITLE") = "Pregled svih računa"
                End If


                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_VIEW_ALL_BILLS
                Else
                    oRow.Item("VALUE") = False
                End If

                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_VIEW_CURRENT_DAY_BILLS"
                If G_LicenceStruct.IS_Blagajna_Registered Then
                    oRow.Item("TITLE") = "Pregled računa i blagajničkih upatnica tekućeg dana"
                Else
                    oRow.Item("TITLE") = "Pregled računa tekućeg dana"
                End If


                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_VIEW_CURRENT_DAY_BILLS
                Else
                    oRow.Item("VALUE") = False
                End If
            End If

            ' ArticalsAllowed
            If (G_LicenceStruct.IS_Prodaja_Registered Or G_LicenceStruct.IS_Servis_Registered Or G_LicenceStruct.IS_Maloprodaja_Registered Or G_LicenceStruct.IS_Robno_Registered) Then
                ' Article rights need any of Prodaja, Servis, Maloprodaja or Robno. Robno alone
                ' therefore enables this group even though it does not enable the bill rights
                ' above.
                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_ADMINISTRATE_ARTICALS"
                oRow.Item("TITLE") = "Administracija artikala"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_ADMINISTRATE_ARTICALS
                Else
                    oRow.Item("VALUE") = False
                End If


                ' view prices
                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                ' The NAME key here is USR_CAN_VIEW_ARTICALS, but the value is read from
                ' m_User.USR_CAN_VIEW_ARTICAL_NAB_PRICE, so any mapping between rows and user
                ' properties must pair these two different names.
                oRow.Item("NAME") = "USR_CAN_VIEW_ARTICALS"
                oRow.Item("TITLE") = "Pregled nabavne cijene artikla"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_VIEW_ARTICAL_NAB_PRICE
                Else
                    oRow.Item("VALUE") = False
                End If

                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_VIEW_REKAP_REPORTS"
                oRow.Item("TITLE") = "Dostupnost rekapitulacijskih izvještaja"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_VIEW_REKAP_REPORTS
                Else
                    oRow.Item("VALUE") = False
                End If
            End If

            ' These five sales rights use the narrower Prodaja/Servis/Maloprodaja condition, which
            ' leaves out both Robno and Blagajna.
            If (G_LicenceStruct.IS_Prodaja_Registered Or G_LicenceStruct.IS_Servis_Registered Or G_LicenceStruct.IS_Maloprodaja_Registered) Then
                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_VIEW_PRODAJA_MODUL"
                oRow.Item("TITLE") = "Dostupnost modula 'Prodaje'"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_VIEW_PRODAJA_MODUL
                Else
                    oRow.Item("VALUE") = False
                End If


                ' view alll
                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_VIEW_ALL_NP_PP_BILLS"
                oRow.Item("TITLE") = "Pregled računa na svim prodajnim mjestima / naplatnim uređajima"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_VIEW_ALL_NP_PP_BILLS
                Else
                    oRow.Item("VALUE") = False
                End If

                ' ponude admin
                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_ADMINISTRATE_OFFERS"
                oRow.Item("TITLE") = "Administracija ponuda"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_ADMINISTRATE_OFFERS
                Else
                    oRow.Item("VALUE") = False
                End If

                ' ponude view all
                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_VIEW_ALL_OFFERS"
                oRow.Item("TITLE") = "Pregled svih ponuda"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_VIEW_ALL_OFFERS
                Else
                    oRow.Item("VALUE") = False
                End If

                ' prodajni nalozi
                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_ADMINISTRATE_SO"
                oRow.Item("TITLE") = "Administracija prodajnih naloga"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_ADMINISTRATE_SO
                Else
                    oRow.Item("VALUE") = False
                End If
            End If

            If G_LicenceStruct.IS_Campaigns_Registered Then
                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_VIEW_CAMPAIGN_MODUL"
                oRow.Item("TITLE") = "Dostupnost 'Modula kampanja'"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_VIEW_CAMPAIGN_MODUL
                Else
                    oRow.Item("VALUE") = False
                End If
            End If


            If G_LicenceStruct.IS_Proizvodnja_Registered Then
                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_VIEW_MANUFACTURE_MODUL"
                oRow.Item("TITLE") = "Dostupnost 'Modula proizvodnje'"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_VIEW_MANUFACTURE_MODUL
                Else
                    oRow.Item("VALUE") = False
                End If
            End If

            ' skladiste
            If (G_LicenceStruct.IS_BackOffice_Registered Or G_LicenceStruct.IS_Robno_Registered) Then
                ' Warehouse rights depend on BackOffice or Robno, a condition independent of the
                ' sales licences, so they can appear without any bill or sales rows.
                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_VIEW_WAREHOUSE_MODUL"
                oRow.Item("TITLE") = "Dostupnost 'Modula skladišta'"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_VIEW_WAREHOUSE_MODUL

                Else
                    oRow.Item("VALUE") = False
                End If


                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_ADMINISTRATE_WAREHOUSE"
                oRow.Item("TITLE") = "Administracija skladišta"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_ADMINISTRATE_WAREHOUSE
                Else
                    oRow.Item("VALUE") = False
                End If


                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_ADMINISTRATE_PRIMKE"
                oRow.Item("TITLE") = "Administracija primki"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_ADMINISTRATE_PRIMKE
                Else
                    oRow.Item("VALUE") = False
                End If
            End If

            ' putni nalozi
            If G_LicenceStruct.IS_PutniNalozi_Registered Then
                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_ADMINISTRATE_PUTNI_NALOG"
                oRow.Item("TITLE") = "Administracija putnih naloga"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_ADMINISTRATE_PUTNI_NALOG
                Else
                    oRow.Item("VALUE") = False
                End If


                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_VIEW_ALL_PUTNI_NALOG"
                oRow.Item("TITLE") = "Pregled svih putnih naloga"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_VIEW_ALL_PUTNI_NALOG
                Else
                    oRow.Item("VALUE") = False
                End If
            End If

            '---------- rezervacije : HAVE_RESERVATIONS ----------
            If (G_Postavke_LOCAL.HAVE_RESERVATIONS) Then

                ' Reservation rights are controlled by G_Postavke_LOCAL.HAVE_RESERVATIONS rather
                ' than by a licence flag, so all three appear or are left out together according
                ' to that setting alone.
                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_DELETE_REZERVATION"
                oRow.Item("TITLE") = "Dozvola brisanja rezervacija"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_DELETE_REZERVATION
                Else
                    oRow.Item("VALUE") = False
                End If

                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_REZ_CAN_ADMINISTRATE"
                oRow.Item("TITLE") = "Dozvola administriranja rezervacija"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_REZ_CAN_ADMINISTRATE
                Else
                    oRow.Item("VALUE") = False
                End If

                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_REZ_CAN_VIEW_ALL"
                oRow.Item("TITLE") = "Dozvola pregleda svih rezervacija"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_REZ_CAN_VIEW_ALL
                Else
                    oRow.Item("VALUE") = False
                End If

            End If


            ' This single right needs the Servis licence itself; the next group also accepts the
            ' RS settings instead.
            If G_LicenceStruct.IS_Servis_Registered Then
                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_VIEW_ALL_SN"
                oRow.Item("TITLE") = "Pregled svih servisnih naloga"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_VIEW_ALL_SN
                Else
                    oRow.Item("VALUE") = False
                End If
            End If


            ' Both rows appear when the Servis licence is present or either of the two
            ' G_Postavke_DB RS flags is set, so they can exist without the Servis licence.
            If G_LicenceStruct.IS_Servis_Registered Or G_Postavke_DB.RS_MODULE_ACTIVE Or G_Postavke_DB.RS_MODULE_SMJENE_ACTIVE Then
                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CAN_ADMINISTRATE_PRIJAVE_ODJAVE"
                oRow.Item("TITLE") = "Administracija prijava / odjava rada na operacijama/radnog vremena"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CAN_ADMINISTRATE_PRIJAVE_ODJAVE
                Else
                    oRow.Item("VALUE") = False
                End If


                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_OPTO_VIEW_ALL_OU"
                oRow.Item("TITLE") = "Pregled naloga svih organizacijskih jedinica"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_OPTO_VIEW_ALL_OU
                Else
                    oRow.Item("VALUE") = False
                End If
            End If


            If G_Postavke_DB.SER_MODULE_OPTOMETRIJA Then

            End If

            ' A single right, added only when the Clanarine licence is registered.
            If G_LicenceStruct.IS_Clanarine_Registered Then
                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_CLAN_VIEW_ALL_MEMBERS"
                oRow.Item("TITLE") = "Pregled svih članova (okoliko nije uključena opcija obavezan unos tri karaktera u pretragu)"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_CLAN_VIEW_ALL_MEMBERS
                Else
                    oRow.Item("VALUE") = False
                End If
            End If

            ' Controlled by the G_Postavke_DB.FIS_ACTIVE setting, not by a licence. The value is
            ' read from USR_FIS_ALLOW, which lacks the trailing S of the NAME key.
            If G_Postavke_DB.FIS_ACTIVE Then
                oRow = m_dtPrava.NewRow()
                m_dtPrava.Rows.Add(oRow)
                oRow.Item("NAME") = "USR_FIS_ALLOWS"
                oRow.Item("TITLE") = "FIS - ovlaštene za prodaju sredstva za zaštitu bilja)"

                If m_mode <> 3 Then
                    oRow.Item("VALUE") = m_User.USR_FIS_ALLOW
                Else
                    oRow.Item("VALUE") = False
                End If
            End If


        Catch ex As Exception
            ' An exception stops row building at that point: rows already added stay in the bound
            ' table, the remaining rights are left out, and only the error text is shown in a
            ' message box.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Gives the VALUE column a fixed two-item list, so a Boolean is shown and chosen as NE for
    ''' False or DA for True. It reads Bands(0).Columns("VALUE"), so it depends on grdRights already
    ''' being bound to a table that has that column.
    ''' </summary>
    Sub CreateValueList()
        Try

            ' A new ValueList is created on each call and stored in valDaNe, replacing any earlier
            ' list together with the reference the column held.
            valDaNe = New Infragistics.Win.ValueList()
            valDaNe.ValueListItems.Add(False, "NE")
            valDaNe.ValueListItems.Add(True, "DA")

            ' DropDownList style limits editing to picking one of the list items, so no free text
            ' can be typed into a VALUE cell.
            grdRights.DisplayLayout.Bands(0).Columns("VALUE").Style = ColumnStyle.DropDownList
            grdRights.DisplayLayout.Bands(0).Columns("VALUE").ValueList = valDaNe

        Catch ex As Exception
            ' Errors are shown in a message box and not rethrown, so CreateRights_DataSource goes
            ' on adding rows even if styling the column failed.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Static Data "


    Sub LoadStaticStrings()
        Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
