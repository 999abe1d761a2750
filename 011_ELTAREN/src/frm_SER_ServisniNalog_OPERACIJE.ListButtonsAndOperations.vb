' Event handlers for a service order form that let the user pick and show what the order refers
' to: a machine or an article normative, the company and contact, the assigned user, the order
' type and status, plus linked documents and operations. Each picker opens a modal list, reads its
' CHOSED_* results only after an OK result, copies them into the shared m_Nalog object and mirrors
' the text into a label. Label click handlers read the ids back from m_Nalog and open detail
' views. The operations grid gets its sum footers and columns set up in its InitializeLayout
' handler.
Imports DRATATO

Partial Public Class frm_SER_ServisniNalog_OPERACIJE
    Inherits System.Windows.Forms.Form

#Region "LOCAL FORM EVENTS"
    ''' <summary>
    ''' Asks whether the service subject is a machine (option 1) or an article normative (option 2);
    ''' 0 or closing the chooser does nothing. Both branches zero VOZILO_ID, STROJ_ID and
    ''' ART_NORMATIV_ID before setting the chosen id, so m_Nalog ends with at most one of them
    ''' non-zero.
    ''' </summary>
    Private Sub btnListPred_Click(sender As Object, e As EventArgs) Handles btnListPred.Click
        Try
            Dim m_retValue As Integer = 0
            Dim m_frm As New DRATATO.frm_BASE_ChoseFORM(True)
            m_frm.ADD_OPTION(1, "STROJ", 0)
            m_frm.ADD_OPTION(2, "ARTIKAL - SASTAVNICA OPERACIJE", 0)
            m_frm.ADD_OPTION(0, "ODUSTANI", 0)
            m_frm.ShowDialog()

            ' The chosen option is read before Dispose, because the chooser's state is not used
            ' after it is released.
            m_retValue = m_frm.OptionChosed
            m_frm.Dispose()

            If m_retValue = 1 Then
                ' Item list opened with 16 and picks a machine; a CHOSED_ID of 0 or less counts as
                ' no selection and leaves the order unchanged.
                Dim mlist As New frm_ITEM_LIST(True, 16, False)
                If mlist.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If mlist.CHOSED_ID > 0 Then
                        Dim iStroj As New SER_STROJEVIOPREMA(mlist.CHOSED_ID)
                        ' The code is appended only when it is not blank: name "Press" with code
                        ' "P12" shows "Press - P12", while a blank code shows just "Press".
                        If iStroj.SO_SIFRA.Trim = "" Then
                            lblPredmetServisa.Text = iStroj.SO_NAZIV
                        Else
                            lblPredmetServisa.Text = iStroj.SO_NAZIV & " - " & iStroj.SO_SIFRA
                        End If
                        ' A machine subject also moves the order to the company from G_Postavke_DB
                        ' and clears the contact, because a contact picked for the earlier company
                        ' would no longer match.
                        lblCompany.Text = DRATATO.G_Postavke_DB.COMPANY.CompanyName
                        lblContact.Text = ""

                        m_Nalog.VOZILO_ID = 0
                        m_Nalog.STROJ_ID = 0
                        m_Nalog.ART_NORMATIV_ID = 0

                        m_Nalog.STROJ_ID = mlist.CHOSED_ID
                        m_Nalog.COMPANY_ID = DRATATO.G_Postavke_DB.COMPANY.Company_ID
                        m_Nalog.COMPANY_NAME = DRATATO.G_Postavke_DB.COMPANY.CompanyName
                        m_Nalog.CONTACT_ID = Nothing
                        SetPredmetServisaEditGUI()
                    End If
                End If
                mlist.Dispose()
            ElseIf m_retValue = 2 Then
                ' Two-step pick: an article from the list opened with 43, then one of that
                ' article's normatives. Cancelling either dialog leaves m_Nalog untouched. Unlike
                ' the machine branch, company and contact are kept.
                Dim mlist As New frm_ITEM_LIST(True, 43, False)
                If mlist.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If mlist.CHOSED_ID > 0 Then
                        Dim iArt As New FIN_Artical(mlist.CHOSED_ID)
                        mlist.Dispose()
                        Dim mFrm As New frm_NormativList(True, iArt, True)
                        If mFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
                            m_Nalog.VOZILO_ID = 0
                            m_Nalog.STROJ_ID = 0
                            m_Nalog.ART_NORMATIV_ID = mFrm.CHOSED_ID
                            ' Label is the article name and the normative id joined by "-" with no
                            ' spaces, for example name "Vijak" and normative 7 give "Vijak-7".
                            lblPredmetServisa.Text = iArt.NAZIV & "-" & mFrm.CHOSED_ID.ToString
                            SetPredmetServisaEditGUI()
                            ' After a normative is chosen, the user is asked for a piece count.
                            ' neCount changes only if this dialog returns OK, so cancelling keeps
                            ' the previous count.
                            Dim mInput As New DRATATO.frm_HELP_NUMERIC_orig("Unesite broj komada koji želite proizvesti po odabranom normativu. Operacije po normativu će se ućitati po zadanom normativu prilikom spremanja naloga.", 1, True, 2)
                            If mInput.ShowDialog = Windows.Forms.DialogResult.OK Then
                                neCount.Value = mInput.CHOSED_VALUE
                            End If
                            mInput.Dispose()
                        End If
                        mFrm.Dispose()
                    End If
                End If
                mlist.Dispose()

            End If
        Catch ex As Exception
            DRATATO.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the order's company from the company list. Any contact is cleared at the same time,
    ''' both in m_Nalog and on the label, so the order never holds a contact from a different
    ''' company.
    ''' </summary>
    Private Sub btnListComp_Click_1(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try

            Dim frm As New DRATATO.frm_BASE_CompanyList(1, True, False)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                If frm.CHOSED_COMPANY_ID > 0 Then
                    m_Nalog.COMPANY_NAME = frm.CHOSED_COMPANY_NAME
                    m_Nalog.COMPANY_ID = frm.CHOSED_COMPANY_ID
                    lblCompany.Text = frm.CHOSED_COMPANY_NAME
                    lblContact.Text = ""
                    m_Nalog.CONTACT_ID = Nothing

                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            DRATATO.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListContacts_Click_1(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try

            ' The contact list is opened for the order's current company. The contact it returns
            ' also brings back its company, which overwrites the company fields, so the two always
            ' come from the same selection.
            Dim frm As New DRATATO.frm_BASE_ContactList(m_Nalog.COMPANY_ID, m_Nalog.COMPANY_NAME, True)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only a returned contact id that differs from Nothing is applied; otherwise the
                ' order and labels stay as they were.
                If frm.CHOSED_CONTACT_ID.Equals(Nothing) = False Then
                    m_Nalog.CONTACT_NAME = frm.CHOSED_CONTACT_NAME
                    lblContact.Text = frm.CHOSED_CONTACT_NAME
                    m_Nalog.CONTACT_ID = frm.CHOSED_CONTACT_ID
                    m_Nalog.COMPANY_NAME = frm.CHOSED_COMPANY_NAME
                    lblCompany.Text = frm.CHOSED_COMPANY_NAME
                    m_Nalog.COMPANY_ID = frm.CHOSED_COMPANY_ID

                    ' The missing-data check runs only when at least one local setting asks for
                    ' the mobile or the mail check. Its own Try swallows errors, so a failed check
                    ' never undoes the contact that was just applied.
                    If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MAIL Or G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MOB Then
                        'putem postavki se provjerava dali kontakt ima potrebne podatke ...
                        Try
                            Dim mText As String = ""
                            If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MOB And frm.CHOSED_CONTACT_MOBILE = "" Then
                                'nema mob
                                mText = "Kontakt nema unesen broj mobitela!"
                            End If
                            ' When only the mail is missing, mText starts with a bare newline; the
                            ' Trim below removes it, so the prompt opens directly with the e-mail
                            ' line.
                            If G_Postavke_LOCAL.SER_CHECK_CONTACT_DATA_MAIL And frm.CHOSED_CONTACT_MAIL = "" Then
                                'nema email
                                mText = mText & vbNewLine & "Kontakt nema unesen e-mail!"
                            End If
                            If mText <> "" Then
                                ' With both missing, the prompt shows the mobile line, the e-mail
                                ' line and then the question. Only OK opens the contact detail so
                                ' the user can add the data.
                                mText = mText.Trim & vbNewLine & "Želite li unijti podatak koji nedostaje?"
                                If MessageBox.Show(mText, "Upit", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                                    ShowContactDetail(frm.CHOSED_CONTACT_ID, 2, False)
                                End If
                            End If
                        Catch ex As Exception

                        End Try

                    End If
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            DRATATO.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblSO_Click(sender As Object, e As EventArgs) Handles lblSO.Click
        ' Passes SO_ID as it is, with no check for a missing value, unlike lblParentSN which tests
        ' for an id above 0.
        ShowSellerOrderDetail(m_Nalog.SO_ID)
    End Sub

    Private Sub lblPredmetServisa_Click(sender As Object, e As EventArgs) Handles lblPredmetServisa.Click
        Try
            ' A machine takes precedence over a normative when both ids are set. With neither set,
            ' clicking does nothing, and any error from the detail views is silently ignored.
            If m_Nalog.STROJ_ID > 0 Then
                ShowStroj(m_Nalog.STROJ_ID)
            ElseIf m_Nalog.ART_NORMATIV_ID > 0 Then
                ShowNormativDetail(m_Nalog.ART_NORMATIV_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnListRN_Click(sender As Object, e As EventArgs) Handles btnListRN.Click
        Try
            ' Users without USR_CAN_ADMINISTRATE_BILLS get an info message and the list never
            ' opens.
            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim mList As New frm_SER_SN_List(False, Nothing, m_Nalog)
            mList.ShowDialog()
            ' The child list's change flag is passed up to this form, and it is never cleared
            ' here. Document counts are refreshed even when nothing changed, because the list may
            ' alter linked records.
            If mList.ISChanged Then
                ISChanged = True
            End If
            mList.Dispose()
            GetDocumentsCounts()
        Catch ex As Exception
            DRATATO.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnAdd_Operacija_Click(sender As Object, e As EventArgs) Handles btnAdd_Operacija.Click
        Try
            ' Opens the operation editor in mode 3 for this order. Only when it reports a change
            ' is the order reloaded and the grids rebuilt.
            Dim m_frm As New frm_SER_OPERACIJA(m_Nalog)
            m_frm.SetMode(3)

            m_frm.ShowDialog()
            If m_frm.ISChanged Then
                ISChanged = True
                ' m_Nalog is refreshed before LoadData so the grids are rebuilt from the stored
                ' state, including the new operation. The new row is then found in grdOperacije by
                ' its SNO_ID and selected.
                m_Nalog.Refresh()
                LoadData(m_Nalog)
                grdStavke.Rows.ExpandAll(True)
                GridRowSelect(grdOperacije, m_frm.m_OPERACIJA.ID, "SNO_ID")
                Me.ActiveControl = grdStavke
            End If
        Catch ex As Exception
            DRATATO.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdOperacije_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdOperacije.ClickCellButton
        Try
            If grdOperacije.ActiveRow IsNot Nothing Then
                ' Only the cell button of the SNO_LABEL column reacts. It calls the detail handler
                ' with Nothing for both arguments, so that handler must not depend on sender or e.
                If e.Cell.Column.Key = "SNO_LABEL" Then
                    btnDetail_Operacija_Click(Nothing, Nothing)
                End If
            End If
        Catch ex As Exception
            DRATATO.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdOperacije_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdOperacije.InitializeLayout
        Try
            DRATATO.GridSettingsColors(grdOperacije, True)
            ' Two header lines make room for the captions below that contain vbNewLine, such as
            ' "Planirani" and "početak".
            grdOperacije.DisplayLayout.Bands(0).ColHeaderLines = 2
            grdOperacije.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Default

            grdOperacije.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            grdOperacije.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            grdOperacije.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.BottomFixed
            Dim mKEY As String = "MATERIAL_PLANED_NC"
            ' Each sum footer is added only if no summary with that key exists yet and the column
            ' is present. Running InitializeLayout again therefore adds no duplicates, and a data
            ' source without the column raises no error.
            If grdOperacije.DisplayLayout.Bands(0).Summaries.Exists(mKEY) = False And grdOperacije.DisplayLayout.Bands(0).Columns.Exists(mKEY) = True Then
                grdOperacije.DisplayLayout.Bands(0).Summaries.Add(mKEY, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdOperacije.DisplayLayout.Bands(0).Columns(mKEY), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                ' The format groups thousands and keeps two decimals, so 1234.5 shows as 1,234.50
                ' where the culture groups with commas.
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).DisplayFormat = "{0:#,##0.00}"
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            mKEY = "RAD_PLANED_NC"
            If grdOperacije.DisplayLayout.Bands(0).Summaries.Exists(mKEY) = False And grdOperacije.DisplayLayout.Bands(0).Columns.Exists(mKEY) = True Then
                grdOperacije.DisplayLayout.Bands(0).Summaries.Add(mKEY, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdOperacije.DisplayLayout.Bands(0).Columns(mKEY), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).DisplayFormat = "{0:#,##0.00}"
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            mKEY = "MATERIAL_PLANED_VPC"
            If grdOperacije.DisplayLayout.Bands(0).Summaries.Exists(mKEY) = False And grdOperacije.DisplayLayout.Bands(0).Columns.Exists(mKEY) = True Then
                grdOperacije.DisplayLayout.Bands(0).Summaries.Add(mKEY, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdOperacije.DisplayLayout.Bands(0).Columns(mKEY), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).DisplayFormat = "{0:#,##0.00}"
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            mKEY = "RAD_PLANED_VPC"
            If grdOperacije.DisplayLayout.Bands(0).Summaries.Exists(mKEY) = False And grdOperacije.DisplayLayout.Bands(0).Columns.Exists(mKEY) = True Then
                grdOperacije.DisplayLayout.Bands(0).Summaries.Add(mKEY, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdOperacije.DisplayLayout.Bands(0).Columns(mKEY), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).DisplayFormat = "{0:#,##0.00}"
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            ' The keys TOTAL_PALN_NC and TOTAL_PALN_VPC must match the data source column names
            ' exactly as spelled, or the Exists check skips their footers.
            mKEY = "TOTAL_PALN_NC"
            If grdOperacije.DisplayLayout.Bands(0).Summaries.Exists(mKEY) = False And grdOperacije.DisplayLayout.Bands(0).Columns.Exists(mKEY) = True Then
                grdOperacije.DisplayLayout.Bands(0).Summaries.Add(mKEY, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdOperacije.DisplayLayout.Bands(0).Columns(mKEY), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).DisplayFormat = "{0:#,##0.00}"
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            mKEY = "TOTAL_PALN_VPC"
            If grdOperacije.DisplayLayout.Bands(0).Summaries.Exists(mKEY) = False And grdOperacije.DisplayLayout.Bands(0).Columns.Exists(mKEY) = True Then
                grdOperacije.DisplayLayout.Bands(0).Summaries.Add(mKEY, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdOperacije.DisplayLayout.Bands(0).Columns(mKEY), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).DisplayFormat = "{0:#,##0.00}"
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If
            mKEY = "MARZA_IZNOS"
            If grdOperacije.DisplayLayout.Bands(0).Summaries.Exists(mKEY) = False And grdOperacije.DisplayLayout.Bands(0).Columns.Exists(mKEY) = True Then
                grdOperacije.DisplayLayout.Bands(0).Summaries.Add(mKEY, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdOperacije.DisplayLayout.Bands(0).Columns(mKEY), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).DisplayFormat = "{0:#,##0.00}"
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdOperacije.DisplayLayout.Bands(0).Summaries(mKEY).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            ' SNO_LABEL is the only column passed True in that argument slot. It is also the
            ' column whose cell button the ClickCellButton handler reacts to.
            GridSettingsColumns(grdOperacije, "SNO_LABEL", "Operacija", 80, 0, Infragistics.Win.HAlign.Left, , True)
            GridSettingsColumns(grdOperacije, "OPER_TEH", "Tehnologija - opis", 200, 1, Infragistics.Win.HAlign.Left)
            GridSettingsColumns(grdOperacije, "SNS_NAME", "Status", 90, 2, Infragistics.Win.HAlign.Left)
            GridSettingsColumns(grdOperacije, "OPER_TEH_PARENT", "Prethodna operacija", 150, 3, Infragistics.Win.HAlign.Left)

            ' The USER_ASIGNED column gets the SHOW_DJELATNIK local setting as its last argument,
            ' where the other columns get no value or a permission flag.
            GridSettingsColumns(grdOperacije, "USER_ASIGNED", "Dodjeljen korisniku", 90, 4, Infragistics.Win.HAlign.Left, , , G_Postavke_LOCAL.SHOW_DJELATNIK)


            GridSettingsColumns(grdOperacije, "SNO_DURATION", "Vrijeme", 100, 6, Infragistics.Win.HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdOperacije, "SNO_DATE_PLAN_START", "Planirani" & vbNewLine & "početak", 100, 7, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            GridSettingsColumns(grdOperacije, "SNO_DATE_PLAN_FINISHED", "Planirani" & vbNewLine & "završetak", 100, 8, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")

            ' All seven cost and margin columns get the logged user's USR_CAN_VIEW_REKAP_REPORTS
            ' flag as their last argument, the same flag for each of them.
            GridSettingsColumns(grdOperacije, "RAD_PLANED_NC", "Planirani" & vbNewLine & "rad NC", 100, 10, Infragistics.Win.HAlign.Right, "#,##0.00", , G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS)
            GridSettingsColumns(grdOperacije, "RAD_PLANED_VPC", "Planirani" & vbNewLine & "rad VPC", 100, 11, Infragistics.Win.HAlign.Right, "#,##0.00", , G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS)
            GridSettingsColumns(grdOperacije, "MATERIAL_PLANED_NC", "Planirani" & vbNewLine & "materijal NC", 100, 12, Infragistics.Win.HAlign.Right, "#,##0.00", , G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS)
            GridSettingsColumns(grdOperacije, "MATERIAL_PLANED_VPC", "Planirani" & vbNewLine & "materijal VPC", 100, 13, Infragistics.Win.HAlign.Right, "#,##0.00", , G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS)
            GridSettingsColumns(grdOperacije, "TOTAL_PALN_NC", "Ukupno" & vbNewLine & "NC", 100, 14, Infragistics.Win.HAlign.Right, "#,##0.00", , G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS)
            GridSettingsColumns(grdOperacije, "TOTAL_PALN_VPC", "Ukupno" & vbNewLine & "VPC", 100, 15, Infragistics.Win.HAlign.Right, "#,##0.00", , G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS)
            GridSettingsColumns(grdOperacije, "MARZA_IZNOS", "Marža" & vbNewLine & "ukupno", 100, 16, Infragistics.Win.HAlign.Right, "#,##0.00", , G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS)
            ' IMG_SLIKA gets an empty caption, width 10 and a literal False as its last argument,
            ' and it shares position 8 with SNO_DATE_PLAN_FINISHED.
            GridSettingsColumns(grdOperacije, "IMG_SLIKA", "", 10, 8, Infragistics.Win.HAlign.Left, , , False)

            grdOperacije.DisplayLayout.Override.RowSpacingBefore = 0
            grdOperacije.DisplayLayout.Override.RowSpacingAfter = 1
            grdOperacije.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        Catch ex As Exception
            DRATATO.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSettings_Operacija_Click(sender As Object, e As EventArgs) Handles btnSettings_Operacija.Click


    End Sub

    Private Sub lblParentSN_Click(sender As Object, e As EventArgs) Handles lblParentSN.Click
        Try
            ' Opens the parent service order only when RN_PARENT_ID is above 0; otherwise the
            ' click does nothing.
            If m_Nalog.RN_PARENT_ID > 0 Then
                ShowServisniNalogDetail(m_Nalog.RN_PARENT_ID)
            End If
        Catch ex As Exception
            DRATATO.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Shared by two menu items. The menu's SourceControl is the control it was opened on, so its
    ''' Text is what gets copied; passing False means the clipboard data does not stay once the
    ''' application exits. Errors are ignored.
    ''' </summary>
    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim mnu As ContextMenuStrip = CType(sender, ToolStripMenuItem).Owner
            Clipboard.SetDataObject(mnu.SourceControl.Text, False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click
        ' In mode 2 nothing is cleared. Otherwise only the company or the contact label reacts,
        ' depending on where the menu was opened; any other source control leaves the order
        ' unchanged.
        If m_mode <> 2 Then
            Dim mnu As ContextMenuStrip = CType(sender, ToolStripMenuItem).Owner
            If mnu.SourceControl.Equals(lblCompany) Then
                m_Nalog.COMPANY_ID = 0
                lblCompany.Text = ""
            ElseIf mnu.SourceControl.Equals(lblContact) Then
                ' Clearing the contact assigns a new Guid to CONTACT_ID, while clearing the
                ' company sets COMPANY_ID to 0. Clearing the company leaves the contact in place.
                m_Nalog.CONTACT_ID = New Guid
                lblContact.Text = ""
            End If
        End If
    End Sub

    Private Sub btnListUsers_Click(sender As Object, e As EventArgs) Handles btnListUsers.Click
        Try
            Dim frm As New frm_BASE_UserList_1(True, True, False)
            ' AndAlso ensures CHOSED_USER_ID is read only after OK. The chosen user and that
            ' user's organisation unit are stored together, so they always come from one choice.
            If frm.ShowDialog = Windows.Forms.DialogResult.OK AndAlso frm.CHOSED_USER_ID > 0 Then
                m_Nalog.USER_ODRADIO = frm.CHOSED_USER
                m_Nalog.USR_ID_ODRADIO = frm.CHOSED_USER_ID
                m_Nalog.OrganisationUnitID = frm.CHOSED_OU_ID
                m_Nalog.OrganisationUnit = frm.CHOSED_OU
                lblUserAssigned.Text = frm.CHOSED_USER
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListNalogType_Click(sender As Object, e As EventArgs) Handles btnListNalogType.Click
        Try
            Dim frm As New frm_SER_VrstaLista_ORG(True, True)
            ' The type name and id are taken from one list result. A CHOSED_ID of 0 or less leaves
            ' the current type in place.
            If frm.ShowDialog = Windows.Forms.DialogResult.OK AndAlso frm.CHOSED_ID > 0 Then
                m_Nalog.VRSTA = frm.CHOSED_NAME
                m_Nalog.VRSTA_ID = frm.CHOSED_ID
                lblNalogType.Text = frm.CHOSED_NAME
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListNalogStatus_Click(sender As Object, e As EventArgs) Handles btnListNalogStatus.Click
        Try
            Dim frm As New frm_SER_StatusLista(True, False, True)
            ' Same pattern as the type picker: name, id and label change only for an OK result
            ' with an id above 0.
            If frm.ShowDialog = Windows.Forms.DialogResult.OK AndAlso frm.CHOSED_ID > 0 Then
                m_Nalog.STATUS = frm.CHOSED_NAME
                m_Nalog.STATUS_ID = frm.CHOSED_ID
                lblNalogStatus.Text = frm.CHOSED_NAME
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblUserAssigned_Click(sender As Object, e As EventArgs) Handles lblUserAssigned.Click
        Try
            ' Passes USR_ID_ODRADIO straight through, even when no user was assigned yet; any
            ' error is shown in the message box.
            ShowUserDetail(m_Nalog.USR_ID_ODRADIO)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblPonuda_Click(sender As Object, e As EventArgs) Handles lblPonuda.Click
        ' OFFER_ID is passed without a check, so the case of no linked offer is left to
        ' ShowOfferDetail.
        mod_Functions.ShowOfferDetail(m_Nalog.OFFER_ID)
    End Sub

    Private Sub lblBill_Click(sender As Object, e As EventArgs) Handles lblBill.Click
        ' BILL_ID is passed unchecked as well; ShowBillDetail decides what happens when no bill is
        ' linked.
        mod_Functions.ShowBillDetail(m_Nalog.BILL_ID)
    End Sub

End Class
