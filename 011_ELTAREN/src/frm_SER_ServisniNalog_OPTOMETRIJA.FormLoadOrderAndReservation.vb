' Fills a service-order form either from a seller order or from a resource reservation, and sets
' its colours and captions. The Load handler paints panels, tabs and labels. In mode 1 it also
' queues a step that puts the item grid's add row into edit. LoadSO and LoadRezervacija each call
' ClearControls, switch to mode 3 and empty m_dtDataSource. They then copy header data into
' m_Nalog and the labels, and add one priced row to m_dtDataSource per source item line.
' LoadStaticStrings sets the button texts, tooltips and static captions.
Imports DRATATO

Partial Public Class frm_SER_ServisniNalog_OPTOMETRIJA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the form's own Load event. It only sets appearance and schedules the add-row focus,
    ''' and it loads no data.
    ''' </summary>
    Private Sub uctrlAccount_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '1:edit 2: view 3: new
        Application.DoEvents()
        ' Panels get the shared panel colour, the form gets the form colour, and split-container
        ' bodies and tab headers get the title colour.
        pan1.BackColor = var_Color_PanelBackground
        pan2.BackColor = var_Color_PanelBackground
        pan3.BackColor = var_Color_PanelBackground
        pan4.BackColor = var_Color_PanelBackground
        SplitContainer4.Panel2.BackColor = var_Color_PanelBackground
        SplitContainer2.Panel2.BackColor = var_Color_PanelBackground
        SplitContainer3.Panel1.BackColor = var_Color_PanelBackground
        SplitContainer2.Panel2.BackColor = var_Color_PanelBackground
        Me.BackColor = var_Color_FormBackground
        SplitContainer2.Panel2.BackColor = var_Color_PanelBackground

        SplitContainer2.BackColor = var_Color_TitleBackground
        SplitContainer3.BackColor = var_Color_TitleBackground
        UltraTabControl2.SelectedTabAppearance.BackColor = var_Color_TitleBackground
        UltraTabControl2.ActiveTabAppearance.BackColor = var_Color_TitleBackground
        UltraTabControl2.ActiveTabAppearance.BackColor2 = var_Color_TitleBackground
        UltraTabControl2.Appearance.BackColor = var_Color_FormBackground
        UltraTabControl1.SelectedTabAppearance.BackColor = var_Color_TitleBackground
        UltraTabControl1.ActiveTabAppearance.BackColor = var_Color_TitleBackground
        UltraTabControl1.ActiveTabAppearance.BackColor2 = var_Color_TitleBackground
        UltraTabControl1.Appearance.BackColor = var_Color_FormBackground

        'colors
        SET_GUI_TITLE_MAIN(lblTitle)
        SET_GUI_TITLE_SMALL(lblTitle1)
        SET_GUI_TITLE_SMALL(lblTitle2)
        SET_GUI_TITLE_SMALL(lblTitle3)
        SET_GUI_TITLE_SMALL(lblTitle4)
        SET_GUI_TITLE_SMALL(lblTitle5)

        ' Link-style labels and value-style labels are set up separately. Each call gets False as
        ' its second argument.
        SET_GUI_LABEL_LINK(lblContact, False)
        SET_GUI_LABEL_LINK(lblRezervacija, False)
        SET_GUI_LABEL_LINK(lblUserAssigned, False)
        SET_GUI_LABEL_VALUE(lblNalogStatus, False)
        SET_GUI_LABEL_VALUE(lblSO, False)
        SET_GUI_LABEL_VALUE(lblNalogType, False)
        SET_GUI_LABEL_VALUE(lblOrganizationUnit, False)
        SET_GUI_LABEL_VALUE(lblBirthday, False)

        If m_mode = 1 Then
            ' BeginInvoke queues EnterEditModeOnAddRow to run after this handler returns, so the
            ' grid is focused once Load has finished rather than in the middle of it.
            grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
        End If
        ' These two tab colours are written again here, so they are the last values set on
        ' UltraTabControl2 during Load.
        UltraTabControl2.SelectedTabAppearance.BackColor = var_Color_TitleBackground
        UltraTabControl2.Appearance.BackColor = var_Color_FormBackground
    End Sub
    ''' <summary>
    ''' Does nothing when the grid's layout forbids adding rows. Any exception is swallowed, so a
    ''' failure only leaves the add row unfocused.
    ''' </summary>
    Private Sub EnterEditModeOnAddRow()
        Try
            If grdStavke.DisplayLayout.Override.AllowAddNew <> Infragistics.Win.UltraWinGrid.AllowAddNew.No Then
                grdStavke.Focus()
                ' Makes the NAZIV cell of the template add row the active cell, so typing starts a
                ' new item line there.
                grdStavke.ActiveCell = (Me.grdStavke.Rows.TemplateAddRow().Cells("NAZIV"))
                ' Entering and then at once leaving edit mode leaves NAZIV active and selected
                ' without an open editor.
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Turns a seller order into a new service order. Header fields are always copied. Item lines
    ''' are copied only if the user answers Yes to the question.
    ''' </summary>
    Public Sub LoadSO(oSO As FIN_SellerOrder, Optional oSOA As FIN_SellerOrderArticalItem = Nothing)
        Try
            ' Clearing the controls and switching to mode 3 come before any field is set, so
            ' nothing from an earlier order stays on the form.
            ClearControls()
            SetMode(3)
            m_dtDataSource.Rows.Clear()
            dtDatePrijem.Value = Now
            ' Copies company, contact, offer and order identity into m_Nalog, so the new order
            ' keeps links to both the offer and the seller order.
            m_Nalog.COMPANY_ID = oSO.COMPANY_ID
            m_Nalog.CONTACT_ID = oSO.CONTACT_ID
            m_Nalog.OFFER_ID = oSO.OFFER_ID
            m_Nalog.OFFER_LABEL = oSO.OFFER_LABEL
            m_Nalog.SO_ID = oSO.ID
            m_Nalog.SO_LABEL = oSO.SO_LABELA
            lblSO.Text = oSO.SO_LABELA
            lblContact.Text = oSO.CONTACT_NAME
            ' The order description is copied only when this local setting is on. Otherwise
            ' txtNapomena keeps whatever ClearControls left in it.
            If G_Postavke_LOCAL.SER_TRANSFER_DESC_TO_FROM_OFFER Then
                txtNapomena.Text = oSO.DESCRIPTION
            End If

            'artikli -------------------------------
            If MessageBox.Show("Želite li učitati stavke odabranog dokumenta?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                ' A No answer skips this loop, leaving the grid empty because the rows were
                ' cleared above.
                For i = 0 To oSO.dtArticals.Rows.Count - 1
                    Try
                        Dim row As DataRow
                        ' The row joins the table only after all its fields are set. If a step
                        ' throws, the row is not added, and the loop goes on with the next line.
                        row = m_dtDataSource.NewRow()
                        ' Every copied line starts with ID 0 and is marked not deleted. The DELETE
                        ' column holds the text shown in the delete button.
                        row("ID") = 0
                        row("NAZIV") = oSO.dtArticals.Rows(i)("ART_NAZIV")
                        row("OPIS") = oSO.dtArticals.Rows(i)("SOA_ART_OPIS")
                        row("ARTIKAL_ID") = oSO.dtArticals.Rows(i)("SOA_ART_ID")
                        row("CODE") = oSO.dtArticals.Rows(i)("ART_SIFRA")
                        row("QUANTITY") = oSO.dtArticals.Rows(i)("SOA_COUNT")
                        row("RABAT") = oSO.dtArticals.Rows(i)("SOA_DISCOUNT")
                        row("JED_MJERE") = oSO.dtArticals.Rows(i)("SOA_MJERA")
                        row("DESCRIPTION_ADDITIONAL") = GetValue(oSO.dtArticals.Rows(i), "SOA_ART_OPIS2")
                        row("DELETED") = False
                        row("DELETE") = "BRIŠI"

                        ' Each line loads its article by SOA_ART_ID, and tax rate and tax ID come
                        ' from that article, not from the order line. A DBNull ID makes CInt
                        ' throw, so that line is skipped.
                        Dim art_tmp As New FIN_Artical(CInt(oSO.dtArticals.Rows(i)("SOA_ART_ID")))
                        'props from database table as is
                        row("PDV") = art_tmp.TAX_value
                        row("PDV_ID") = art_tmp.TAXES_ID

                        'calculations
                        If m_SKLADISTE_TIP = 2 Then
                            'PRICE
                            If art_tmp.IS_USLUGA Then
                                row("PRICE") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE")
                                row("MPC") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE") * (1 + (row("PDV") / 100))
                                ' Services use the order price. Example: PRICE 100, PDV 25 and
                                ' RABAT 10 give MPC 125 and MPC_RABAT 100·1.25·0.9 = 112.5.
                                row("MPC_RABAT") = row("PRICE") * (1 + (row("PDV") / 100)) * (1 - (row("RABAT") / 100))
                                ' With QUANTITY 2 and MPC_RABAT 112.5 this stores 225.0001. The
                                ' result is not passed through RoundDecimal.
                                row("TOTAL_MPC") = (row("QUANTITY") * row("MPC_RABAT")) + 0.0001
                            Else 'PRUDUCTS

                                ' Products ignore the order price and take PRICE and MPC from the
                                ' article record.
                                row("PRICE") = art_tmp.PRICE
                                row("MPC") = art_tmp.MPC

                                row("MPC_RABAT") = art_tmp.MPC * (1 - (row("RABAT") / 100))
                                row("TOTAL_MPC") = row("QUANTITY") * row("MPC_RABAT") + 0.0001
                            End If

                        Else
                            ' Outside warehouse type 2 the order price is used as the net price,
                            ' and discount and tax are applied to net totals.
                            row("PRICE") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE")
                            row("MPC") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE") * (1 + (row("PDV") / 100))

                            ' Example: SOA_PRICE 100 and SOA_DISCOUNT 10 give PRICE_RABAT 90. With
                            ' SOA_COUNT 2, TOTAL_VPC is then 180.
                            row("PRICE_RABAT") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE") - (GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE") * GetValue(oSO.dtArticals.Rows(i), "SOA_DISCOUNT") / 100)
                            row("TOTAL_VPC") = RoundDecimal(row("PRICE_RABAT") * GetValue(oSO.dtArticals.Rows(i), "SOA_COUNT"), 2)
                            ' With TOTAL_VPC 180 and PDV 25 this gives TOTAL_MPC 225. This branch
                            ' does not set MPC_RABAT.
                            row("TOTAL_MPC") = RoundDecimal(row("TOTAL_VPC") * (1 + (row("PDV") / 100)), 2)
                        End If
                        m_dtDataSource.Rows.Add(row)


                    Catch ex As Exception
                        Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try

                Next
                ' Commits any pending grid edit to the bound table after all lines are added.
                grdStavke.UpdateData()
            End If

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Turns a reservation into a new service order. Unlike LoadSO it always copies the item lines
    ''' and asks no question.
    ''' </summary>
    Public Sub LoadRezervacija(oRerervacija As REZ_ResoutceRezervacija)
        Try
            ClearControls()
            SetMode(3)
            m_dtDataSource.Rows.Clear()
            dtDatePrijem.Value = Now
            ' The reservation is kept in m_Rezervacija, and the item loop below reads DT_ARTIKLI
            ' from that field rather than from the parameter.
            m_Rezervacija = oRerervacija
            m_Nalog.COMPANY_ID = oRerervacija.COMPANY_ID
            m_Nalog.CONTACT_ID = oRerervacija.CONTACT_ID
            m_Nalog.REZERVACIJA_ID = oRerervacija.ID

            ' The assigned user is copied even when it is 0. Only the organisation-unit lookup
            ' below depends on it being positive.
            m_Nalog.USR_ID_ODRADIO = oRerervacija.KOR_ID_DODJELJEN

            ' For an ID of 0 or less no BASE_User is loaded, and the organisation-unit fields of
            ' m_Nalog and its label are left as they are.
            If oRerervacija.KOR_ID_DODJELJEN > 0 Then
                Dim ddu As New BASE_User(oRerervacija.KOR_ID_DODJELJEN)
                m_Nalog.OrganisationUnitID = ddu.OrganisationUnitID
                m_Nalog.OrganisationUnit = ddu.OrganisationUnit
                lblOrganizationUnit.Text = ddu.OrganisationUnit
                ddu = Nothing
            End If


            lblContact.Text = oRerervacija.CONTACT
            lblUserAssigned.Text = oRerervacija.KORISNIK_DODJELJEN

            ' The reservation description goes to the internal note, not to txtNapomena as in
            ' LoadSO.
            txtNapomena_INTERNA.Text = oRerervacija.OPIS


            'artikli -------------------------------
            For i = 0 To m_Rezervacija.DT_ARTIKLI.Rows.Count - 1
                ' A failing line shows its own message, so several bad lines produce several
                ' dialogs before the grid updates.
                Try
                    Dim row As DataRow
                    row = m_dtDataSource.NewRow()
                    row("ID") = 0
                    row("NAZIV") = m_Rezervacija.DT_ARTIKLI.Rows(i)("ART_NAZIV")
                    row("OPIS") = m_Rezervacija.DT_ARTIKLI.Rows(i)("RA_ART_OPIS")
                    row("ARTIKAL_ID") = m_Rezervacija.DT_ARTIKLI.Rows(i)("RA_ART_ID")
                    row("CODE") = m_Rezervacija.DT_ARTIKLI.Rows(i)("ART_SIFRA")
                    row("QUANTITY") = m_Rezervacija.DT_ARTIKLI.Rows(i)("RA_COUNT")
                    row("RABAT") = m_Rezervacija.DT_ARTIKLI.Rows(i)("RA_DISCOUNT")
                    row("JED_MJERE") = m_Rezervacija.DT_ARTIKLI.Rows(i)("RA_MJERA")
                    row("DESCRIPTION_ADDITIONAL") = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_ART_OPIS2")

                    row("DELETED") = False
                    row("DELETE") = "BRIŠI"


                    Dim art_tmp As New FIN_Artical(CInt(m_Rezervacija.DT_ARTIKLI.Rows(i)("RA_ART_ID"))) 'ne treba cijena odmah s rabatom->treba kao original cijena, a tek se u grupacija računa rabat
                    'props from database table as is
                    row("PDV") = art_tmp.TAX_value
                    row("PDV_ID") = art_tmp.TAXES_ID

                    'calculations
                    If m_SKLADISTE_TIP = 2 Then

                        ' Warehouse type 2 follows the same service/product split as LoadSO. Here
                        ' TOTAL_MPC goes through RoundDecimal with 2 and no extra 0.0001.
                        If art_tmp.IS_USLUGA Then
                            row("PRICE") = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE")
                            row("MPC") = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE") * (1 + (row("PDV") / 100))
                            ' Example: RA_PRICE 100 and PDV 25 give MPC 125. RABAT 10 then gives
                            ' MPC_RABAT 112.5 and, with RA_COUNT 2, TOTAL_MPC 225.
                            row("MPC_RABAT") = row("MPC") * (1 - (row("RABAT") / 100))
                            row("TOTAL_MPC") = RoundDecimal(row("QUANTITY") * row("MPC_RABAT"), 2)
                        Else 'PRUDUCTS

                            row("PRICE") = art_tmp.PRICE
                            row("MPC") = art_tmp.MPC
                            row("MPC_RABAT") = art_tmp.MPC * (1 - (row("RABAT") / 100))
                            row("TOTAL_MPC") = RoundDecimal(row("QUANTITY") * row("MPC_RABAT"), 2)
                        End If

                    Else
                        ' This branch fills both the net fields (PRICE_RABAT, TOTAL_VPC) and the
                        ' gross ones (MPC, MPC_RABAT, TOTAL_MPC), each through RoundDecimal with
                        ' 2.
                        row("PRICE") = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE")
                        row("PRICE_RABAT") = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE") - (GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE") * GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_DISCOUNT") / 100)
                        row("TOTAL_VPC") = RoundDecimal(row("PRICE_RABAT") * GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_COUNT"), 2)

                        row("PRICE") = GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE")
                        ' Example: RA_PRICE 100, PDV 25 and RABAT 10 give MPC 125 and MPC_RABAT
                        ' 112.5. RA_COUNT 2 then gives TOTAL_MPC 225.
                        row("MPC") = RoundDecimal(GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE") * (1 + (row("PDV") / 100)), 2)
                        row("MPC_RABAT") = RoundDecimal(row("MPC") * (1 - (row("RABAT") / 100)), 2)
                        row("TOTAL_MPC") = RoundDecimal(row("MPC_RABAT") * GetValue(m_Rezervacija.DT_ARTIKLI.Rows(i), "RA_COUNT"), 2)
                    End If
                    m_dtDataSource.Rows.Add(row)


                Catch ex As Exception
                    Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

            Next

            ' Commits pending grid edits once every reservation line has been processed.
            grdStavke.UpdateData()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the captions of the static labels, buttons and description tabs. Any exception is shown
    ''' in a single message.
    ''' </summary>
    Public Sub LoadStaticStrings()
        Try

            ' Each static control goes through this Object variable and is then written back to
            ' its field, so whatever object the call leaves in ctrl becomes the field's value.
            Dim ctrl As Object

            ctrl = statSER_DATE_PRIJEM
            SetControlStaticText(ctrl, "SER_DATE_PRIJEM")
            statSER_DATE_PRIJEM = ctrl

            ctrl = statSER_DODJELJEN
            SetControlStaticText(ctrl, "SER_DODJELJEN")
            statSER_DODJELJEN = ctrl

            ctrl = statSER_NALOG_STATUS
            SetControlStaticText(ctrl, "SER_NALOG_STATUS")
            statSER_NALOG_STATUS = ctrl

            ctrl = statSER_NALOG_VRSTA
            SetControlStaticText(ctrl, "SER_NALOG_VRSTA")
            statSER_NALOG_VRSTA = ctrl

            ctrl = statBASE_Contact
            SetControlStaticText(ctrl, "BASE_CONTACT")
            statBASE_Contact = ctrl


            ' Button texts come from shared variables, while the tooltip texts below are fixed
            ' here and name the shortcut keys.
            btnCancel.Text = var_BASE_BTN_CANCEL
            btnClose.Text = var_BASE_BTN_CLOSE
            btnEdit.Text = var_BASE_BTN_EDIT
            btnSave.Text = var_BASE_BTN_SAVE

            ttInfo.SetToolTip(btnArticleList, "Lista artikala F3")
            ttInfo.SetToolTip(btnGridSettings, "Postavke vidljivih stupaca stavki")
            ttInfo.SetToolTip(btnEdit, "Izmjena  (F6)")
            ttInfo.SetToolTip(btnSave, "Spremanje  (F9)")
            ttInfo.SetToolTip(btnClose, "Zatvaranje  (Esc)")
            ttInfo.SetToolTip(btnCancel, "Odustajanje od izmjena (Esc)")

            ' The description tabs are looked up by their keys "BASE" and "INTERNA" and are
            ' captioned with the optometry-specific text keys.
            ctrl = UltraTabControl2.Tabs.Item("BASE")
            SetControlStaticText(ctrl, "SER_DESC_BASE_OPTO", False)
            ctrl = UltraTabControl2.Tabs.Item("INTERNA")
            SetControlStaticText(ctrl, "SER_DESC_INTER_OPTO", False)

        Catch ex As System.Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
