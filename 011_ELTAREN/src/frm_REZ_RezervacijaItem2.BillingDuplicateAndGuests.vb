' Backs the reservation form's buttons and labels for billing, copying, guests, the membership
' card and the linked inquiry, all reading and writing the shared m_Reservation object. Billing
' actions first check for an existing bill, a closed year or missing user rights, and only then
' open a bill, advance or bill-list form; child changes are passed up through ISChanged. Duplicate
' turns the form into an unsaved copy in a fixed order: ClearControls, a fresh item table,
' SetMode(3), a new m_Reservation, and only then fields and item rows copied from the source
' object. Guest, membership card and inquiry handlers pick a record in a modal form and write its
' IDs and labels back onto m_Reservation.
Imports DRATATO
Imports DRATATO.mod_Global
Imports System.Data.SqlClient

Partial Public Class frm_REZ_RezervacijaItem2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the service order detail only when the reservation has a positive NALOG_ID; any error
    ''' is shown with a localized caption.
    ''' </summary>
    Private Sub lblNalog_Click(sender As Object, e As EventArgs) Handles lblNalog.Click
        Try
            If m_Reservation.NALOG_ID > 0 Then
                mod_Functions.ShowServisniNalogDetail(m_Reservation.NALOG_ID)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Never creates a second bill: if BILL_ID is already set, the only path offers to open that
    ''' bill. Otherwise it refuses in a closed year, creates the bill from the reservation, and then
    ''' either closes the form or refreshes it.
    ''' </summary>
    Private Sub btnRacun_Click(sender As Object, e As EventArgs) Handles btnRacun.Click
        Try
            '17.12.2019 dodano
            If m_Reservation.BILL_ID > 0 Then
                If MessageBox.Show("Iz rezervacije je već kreiran račun " & m_Reservation.BILL_LABEL & "!" & vbNewLine & "Želite li ga otvoriti?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    mod_Functions.ShowBillDetail(m_Reservation.BILL_ID)
                End If
            Else
                '*****************************
                If mod_Global.G_Postavke_DB.SYS_YEAR_CLOSED Then
                    MessageBox.Show(mod_Language.modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                Dim vOdgovor As Boolean = False

                ' The reservation is passed as the sixth argument and vOdgovor by reference; a
                ' True result is what triggers the status change and the close or refresh that
                ' follow.
                If mod_Functions.NewBill(Nothing, Nothing, Nothing, vOdgovor, Nothing, m_Reservation, Nothing, Nothing, Nothing, 0) Then

                    If mod_Global.G_Postavke_LOCAL.REZ_DEFAULT_FACTURED_STATUS_ID > 0 Then
                        ' This inner Try keeps a failed status update from skipping the close or
                        ' refresh below; the error is shown and not rethrown.
                        Try
                            'promjene statusa na default
                            m_Reservation.STATUS_ID = mod_Global.G_Postavke_LOCAL.REZ_DEFAULT_FACTURED_STATUS_ID
                            m_Reservation.UpdateStatus()
                            ISChanged = True
                        Catch ex As Exception
                            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try
                    End If

                    If mod_Global.G_Postavke_LOCAL.REZ_AUTO_PRINT_AND_CLOSE Then
                        'ukoliko je definisano da se račun automatski ispiše nakon kreiranja i da se izlazi iz forme onda se pokreće btnClose
                        'odnosno ukoliko se forma ne savuje ne radi se pokretanje printanja
                        If m_Reservation.BILL_ID > 0 Then
                            ' BILL_ID is read again after NewBill; when it is still 0 or less, the
                            ' form is refreshed instead of closed.
                            btnClose_Click(Nothing, Nothing)
                        Else
                            RefreshData()
                        End If
                    Else
                        RefreshData()
                    End If
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Passes whatever BILL_ID holds, including 0, with no Try of its own.
    ''' </summary>
    Private Sub lblBill_Click(sender As Object, e As EventArgs) Handles lblBill.Click
        mod_Functions.ShowBillDetail(m_Reservation.BILL_ID)
    End Sub

    ''' <summary>
    ''' Three guards run in order: closed year, an existing bill, then the user's right to
    ''' administer bills. Only when all pass is the advance form opened, loaded with the current
    ''' reservation.
    ''' </summary>
    Private Sub btnAvans_Click(sender As Object, e As EventArgs) Handles btnAvans.Click
        Try
            If mod_Global.G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(mod_Language.modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            '11.09.2019
            'ukoliko je račun zaključen nema kreiranja avansa
            If m_Reservation.BILL_ID > 0 Then
                MessageBox.Show("Iz rezervacije je već kreiran račun! ", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            'provjera za korisnička prava  na administriranje
            If Not mod_Global.G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            ' ISChanged is not touched here, unlike the bill list handler.
            Dim vFrm As New frm_FIN_Avans
            vFrm.LoadRezervationData(m_Reservation)
            vFrm.ShowDialog()
            vFrm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only the bill-administration right is checked here, not the closed year; the list is opened
    ''' for this reservation.
    ''' </summary>
    Private Sub btnRacuni_Click(sender As Object, e As EventArgs) Handles btnRacuni.Click
        Try
            'provjera za korisnička prava na administriranje računa
            If Not mod_Global.G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim vFrm As New frm_FIN_BillList(False, Nothing, Nothing, m_Reservation, Nothing)
            vFrm.ShowDialog()
            ' Passes the child's change flag up so the caller of this form also sees that bills
            ' changed.
            If vFrm.ISChanged Then
                ISChanged = True
            End If
            vFrm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnGridSettings_Click(sender As Object, e As EventArgs) Handles btnGridSettings.Click
        Try
            Dim frm As New frm_GRID_SETTINGS(False)
            ' The grid appearance is re-applied only when the settings dialog returns OK.
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.SetDataGridAppearence()
            End If
            frm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnCoppy_Click(sender As Object, e As EventArgs) Handles btnCoppy.Click
        Try
            If mod_Global.G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(mod_Language.modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' m_Reservation is passed as oREZ, so Duplicate keeps a reference to the original even
            ' after it replaces m_Reservation with a new object.
            Duplicate(m_Reservation)
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the assigned user, resource, contact, company and item rows from oREZ into a brand
    ''' new reservation on this form. Status comes from the local default, and fields not copied
    ''' here, such as BILL_ID, MEM_ID and UPIT_ID, are not taken from the source.
    ''' </summary>
    Public Sub Duplicate(ByVal oREZ As REZ_ResoutceRezervacija)
        Try

            ' ClearControls does not reset the start and end dates, so the source's dates stay on
            ' the form and are the base for the optional day shift below.
            ClearControls()

            ' Items go into a fresh table, which SetMode below shows in the grid.
            m_dtDataSource = CreateAccount_DataSource()

            ' btnInfo skips the creation info dialog while the mode is 3.
            SetMode(3)

            ' From here on, oREZ is the only way to reach the source reservation's data.
            m_Reservation = New REZ_ResoutceRezervacija

            'status rezervacije
            m_Reservation.STATUS_ID = mod_Global.G_Postavke_LOCAL.REZ_DEFAULT_STATUS_ID
            m_Reservation.STATUS_NAZIV = mod_Functions.GetRezervationStatusByID(mod_Global.G_Postavke_LOCAL.REZ_DEFAULT_STATUS_ID)
            lblStatus.Text = m_Reservation.STATUS_NAZIV

            'definisani korisnik
            m_Reservation.KOR_ID_DODJELJEN = oREZ.KOR_ID_DODJELJEN
            m_Reservation.KORISNIK_DODJELJEN = oREZ.KORISNIK_DODJELJEN
            lbl_KorDodjeljen.Text = m_Reservation.KORISNIK_DODJELJEN

            m_Reservation.RESOURCE_ID = oREZ.RESOURCE_ID
            m_Reservation.RESOURCE_NAZIV = oREZ.RESOURCE_NAZIV
            lblResurs.Text = m_Reservation.RESOURCE_NAZIV
            'END: ako je definisani resurs na filteru

            'kontakt
            m_Reservation.CONTACT_ID = oREZ.CONTACT_ID
            m_Reservation.CONTACT = oREZ.CONTACT
            lblContact.Text = m_Reservation.CONTACT
            'company
            m_Reservation.COMPANY_ID = oREZ.COMPANY_ID
            m_Reservation.COMPANY = oREZ.COMPANY
            lblCompany.Text = m_Reservation.COMPANY

            '***************************************************

            Dim i As Integer
            Dim newRow As DataRow

            'promjena datuma
            If G_Postavke_LOCAL.REZ_QUERY_NUM_DAX_OFFEST Then
                ' Cancelling leaves both dates as they were. With an answer of 3, a reservation
                ' from the 10th to the 12th moves to the 13th to the 15th; CInt rounds any
                ' fraction to a whole number of days.
                Dim frmX As New frm_HELP_NUMERIC_orig("Za koliko dana želite pomaknuti datum početka/kraja rezervacije?", CDbl(0), False, 2, False)
                If frmX.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim vDanUVrijeme As Integer = CInt(frmX.CHOSED_VALUE)
                    dtEndDate.Value = CDate(dtEndDate.Value).AddDays(vDanUVrijeme)
                    dtStartDate.Value = CDate(dtStartDate.Value).AddDays(vDanUVrijeme)
                End If
                frmX.Dispose()
            Else
            End If

            'Artikli
            '---------------------------------------------------------------------------------
            If Not oREZ.DT_ARTIKLI Is Nothing Then
                For i = 0 To oREZ.DT_ARTIKLI.Rows.Count - 1 ' za svaki artikal iz izvora
                    ' A failure on one row is reported and the loop goes on. Rows.Add has already
                    ' put the row in the table, so a row that fails partway stays there with only
                    ' its earlier columns filled.
                    Try
                        newRow = m_dtDataSource.Rows.Add
                        newRow("NAZIV") = oREZ.DT_ARTIKLI.Rows(i)("ART_NAZIV")
                        newRow("OPIS") = oREZ.DT_ARTIKLI.Rows(i)("RA_ART_OPIS") 'artikal
                        newRow("ARTIKAL_ID") = oREZ.DT_ARTIKLI.Rows(i)("RA_ART_ID")
                        newRow("CODE") = oREZ.DT_ARTIKLI.Rows(i)("ART_SIFRA")
                        newRow("QUANTITY") = oREZ.DT_ARTIKLI.Rows(i)("RA_COUNT")
                        newRow("RABAT") = oREZ.DT_ARTIKLI.Rows(i)("RA_DISCOUNT")
                        newRow("JED_MJERE") = oREZ.DT_ARTIKLI.Rows(i)("RA_MJERA")
                        newRow("PRICE") = GetValue(oREZ.DT_ARTIKLI.Rows(i), "RA_PRICE")
                        ' Discounted unit price is price minus price times discount percent over
                        ' 100: for a price of 200 and a discount of 15, that is 200 − 30 = 170.
                        newRow("PRICE_RABAT") = GetValue(oREZ.DT_ARTIKLI.Rows(i), "RA_PRICE") - GetValue(oREZ.DT_ARTIKLI.Rows(i), "RA_PRICE") * GetValue(oREZ.DT_ARTIKLI.Rows(i), "RA_DISCOUNT") / 100
                        newRow("PDV") = GetValue(oREZ.DT_ARTIKLI.Rows(i), "TAX_VALUE")
                        newRow("PDV_ID") = GetValue(oREZ.DT_ARTIKLI.Rows(i), "RA_TAX_ID")
                        newRow("DESCRIPTION_ADDITIONAL") = GetValue(oREZ.DT_ARTIKLI.Rows(i), "RA_ART_OPIS2")
                        ' Every copied line starts with DELETED set to False.
                        newRow("DELETED") = False
                        newRow("DELETE") = "BRIŠI"
                        newRow("MPC") = GetValue(oREZ.DT_ARTIKLI.Rows(i), "RA_MPC")
                        newRow("MPC_RABAT") = GetValue(oREZ.DT_ARTIKLI.Rows(i), "RA_MPC_WITH_DISCOUNT")
                        ' The total is the discounted retail price times the quantity, plus
                        ' 0.0001: 12.5 × 4 gives 50.0001.
                        newRow("TOTAL_MPC") = newRow("MPC_RABAT") * GetValue(oREZ.DT_ARTIKLI.Rows(i), "RA_COUNT") + 0.0001
                        newRow("USER_ASIGNED") = GetStringValue(oREZ.DT_ARTIKLI.Rows(i), "USER_ASSIGNED")
                        ' Each copied line keeps the source line's assigned user, ID and name.
                        newRow("USER_ASIGNED_ID") = GetValue(oREZ.DT_ARTIKLI.Rows(i), "RA_USR_ID")
                    Catch ex As Exception
                        Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
            End If
            '---------------------------------------------------------------------------------

            grdStavke.UpdateData()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the card fields, the note, the guest counts and the summary labels. Dates, status,
    ''' the assigned user and the item grid are not touched here; Duplicate sets or replaces those
    ''' itself.
    ''' </summary>
    Public Sub ClearControls()
        txtKarticaBroj.Text = ""
        txtKarticaKontrolniBroj.Text = ""
        txtNapomena.Text = ""

        neBrojDjece.Value = 0
        neBrojOdraslih.Value = 0

        lblBill.Text = ""
        lblPaymentType.Text = ""
        lblResurs.Text = ""
        lblCompany.Text = ""
        lblContact.Text = ""
        dtKarticaValjanost.Value = Nothing
    End Sub

#Region "GosTI"

    ''' <summary>
    ''' Reloads the guest list through frm_BASE_DB_Get, with action 330 filtered by the reservation
    ''' ID. On success, DT_GUESTS is replaced and the grid is rebound to it; on failure, the form's
    ''' error text is shown and the grid keeps its previous data.
    ''' </summary>
    Public Sub RefreshContacts()
        Try
            Dim vFrm = New frm_BASE_DB_Get
            Dim vFLT = New BASE_FILTER
            vFLT.REZERVACIJA_ID = m_Reservation.ID
            vFrm.SetAction(330, vFLT)
            vFrm.ShowDialog()
            If vFrm.isOK Then
                m_Reservation.DT_GUESTS = CType(vFrm.ResObj, DataTable)
                grdGosti.DataSource = m_Reservation.DT_GUESTS
            Else
                MessageBox.Show(vFrm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            vFrm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The guest list is reloaded only when the contact form reports a change. The new or edited
    ''' guest is then selected by matching m_ContRez.ID against the RC_ID column.
    ''' </summary>
    Private Sub btnAddGUEST_Click(sender As Object, e As EventArgs) Handles btnAddGUEST.Click
        Try
            Dim vFrm As New frm_REZ_RezervacijaContact(Nothing, m_Reservation)
            vFrm.ShowDialog()
            If vFrm.bIsChanged Then
                RefreshContacts()
                DRATATO.mod_Functions.GridRowSelect(grdGosti, vFrm.m_ContRez.ID, "RC_ID")
            End If
            vFrm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdGosti_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdGosti.InitializeLayout
        Try
            mod_GUI.GridSettingsColors(grdGosti, True)

            ' Two header lines are needed so the headers built with vbNewLine show both of their
            ' words.
            grdGosti.DisplayLayout.Bands(0).ColHeaderLines = 2
            '******************************************
            mod_GUI.GridSettingsColumns(grdGosti, "CONTACT_NAZIV", "Gost", 150, 0, Infragistics.Win.HAlign.Left, Nothing, False, mod_Global.G_Postavke_LOCAL.SHOW_BAR_KOD, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(grdGosti, "BIRTHDATE", "Datum" & vbNewLine & "rođenja", 100, 1, Infragistics.Win.HAlign.Left, Nothing, False, mod_Global.G_Postavke_LOCAL.Show_SIFRA, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(grdGosti, "BIRTH_PLACE", "Mjesto" & vbNewLine & "rođenja", 100, 2, Infragistics.Win.HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(grdGosti, "CITIZENSHIP", "Državljanstvo", 100, 3, Infragistics.Win.HAlign.Left, Nothing, False, mod_Global.G_Postavke_LOCAL.Show_OPIS, 0, False, False, False, False)
            mod_GUI.GridSettingsColumns(grdGosti, "RC_ISPRAVA_BROJ", "Isprava" & vbNewLine & "broj", 70, 6, Infragistics.Win.HAlign.Left, Nothing)
            mod_GUI.GridSettingsColumns(grdGosti, "RC_DATE_START", "Dolazak", 70, 7, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")
            mod_GUI.GridSettingsColumns(grdGosti, "RC_DATE_STOP", "Odlazak", 70, 8, Infragistics.Win.HAlign.Left, "dd.MM.yyyy")

            grdGosti.UseOsThemes = Infragistics.Win.DefaultableBoolean.False

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#Region "CLUB CARD"
    'ODABIR CLANSKE KARTICE
    Private Sub btnMembershipCard_Click(sender As Object, e As EventArgs) Handles btnMembershipCard.Click
        ' The inner Catch reports errors to the user; the outer Catch is empty.
        Try
            Try
                Dim frmX = New frm_ITEM_LIST(True, 5, True, 700, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False) '5 - PID_MemebershipList
                If frmX.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' The reservation is changed only when a card with a positive ID is chosen; a
                    ' cancel or an ID of 0 leaves it as it was.
                    If frmX.CHOSED_ID > 0 Then
                        lblMembershipCard.Text = frmX.CHOSED_NAME
                        m_Reservation.MEM_ID = frmX.CHOSED_ID
                        'kontakt
                        m_Reservation.CONTACT_ID = frmX.CHOSED_CONTACT_ID
                        lblContact.Text = frmX.CHOSED_CONTACT_NAME
                        If G_Postavke_DB.COMPANY_ID <> frmX.CHOSED_COMPANY_ID Then
                            m_Reservation.COMPANY_ID = frmX.CHOSED_COMPANY_ID
                            lblCompany.Text = frmX.CHOSED_COMPANY_NAME
                        End If

                    End If
                End If
                frmX.Dispose()
            Catch ex As Exception
                Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Any error from opening the card detail is silently ignored.
    ''' </summary>
    Private Sub lblMembershipCard_Click(sender As Object, e As EventArgs) Handles lblMembershipCard.Click
        Try
            mod_Functions.ShowMembershipCardlDetail(m_Reservation.MEM_ID)
        Catch ex As Exception

        End Try
    End Sub

#End Region

    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click
        Try
            ' Creation info is shown only outside mode 3, the mode Duplicate sets for an unsaved
            ' copy.
            If m_Mode <> 3 Then
                Dim frmX As New frm_BASE_CreationInfo(m_Reservation.KORISNIK_KREIRAO, m_Reservation.DATUM_KREIRAN)
                frmX.StartPosition = FormStartPosition.Manual
                ' Places the dialog so its right edge sits at the cursor: with the cursor at (900,
                ' 400) and a width of 300, the dialog opens at (600, 400).
                frmX.Location = New Point(Cursor.Position.X - frmX.Width, Cursor.Position.Y)
                frmX.ShowDialog()
                frmX.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Builds a BASE_FILTER for the inquiry list, preset to the reservation's company, contact and
    ''' assigned user, with the Korisnik filter cleared. A chosen inquiry is linked, and its data
    ''' fills only the reservation fields that are still empty.
    ''' </summary>
    Private Sub btnListUpiti_Click(sender As Object, e As EventArgs) Handles btnListUpiti.Click
        Try
            Dim frmX = New BASE_FILTER
            frmX.INDEX = -1
            frmX.STATUS_ID = 0
            frmX.TIP_ID = 2 '2 - UPITI

            '12.11.2019
            frmX.KorisnikID = 0
            frmX.Korisnik = ""
            'END: 12.11.2019

            frmX.CompanyID = m_Reservation.COMPANY_ID
            frmX.CompanyName = m_Reservation.COMPANY

            frmX.ContactID = m_Reservation.CONTACT_ID
            frmX.ContactName = m_Reservation.CONTACT

            '09.11.2020
            frmX.USER_ASSIGNED_ID = m_Reservation.KOR_ID_DODJELJEN
            frmX.USER_ASSIGNED = m_Reservation.KORISNIK_DODJELJEN
            '********************************
            Dim frm = New frm_CRM_List_Upiti(frmX, True)

            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' A choice is applied only when the list both returns OK and has an active row.
                If Not frm.grdItems.ActiveRow Is Nothing Then

                    m_Reservation.UPIT_ID = frm.CHOSED_ID
                    lblUpit.Text = frm.CHOSED_NAME

                    Dim vCRM_Note As CRM_Note
                    vCRM_Note = New CRM_Note(frm.CHOSED_ID)

                    ' An empty GUID counts as "no contact", so an existing contact is never
                    ' overwritten by the inquiry's contact.
                    If m_Reservation.CONTACT_ID.Equals(Guid.Empty) Then
                        'ukoliko model nema definirane firme i kontakte
                        m_Reservation.CONTACT_ID = vCRM_Note.ContactID
                        lblContact.Text = vCRM_Note.ContactName
                    End If

                    ' A COMPANY_ID of 0 counts as "no company"; any other value is kept.
                    If m_Reservation.COMPANY_ID = 0 Then
                        'ukoliko model nema definirane firme i kontakte
                        m_Reservation.COMPANY_ID = vCRM_Note.CompanyID
                        lblCompany.Text = vCRM_Note.CompanyName
                    End If

                    'Napomena iz upita
                    If txtNapomena.Text = "" Then
                        'ispuna REZ.BILJEŠKE ukoliko nisu nadjačane
                        txtNapomena.Text = vCRM_Note.Description
                        ' The NAPOMENA tab turns yellow only when the note text was filled in from
                        ' the inquiry.
                        UltraTabControl2.Tabs("NAPOMENA").Appearance.ForeColor = Color.Yellow
                    End If

                End If

            End If
            frm.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblUpit_Click(sender As Object, e As EventArgs) Handles lblUpit.Click
        Try
            ' Does nothing for an empty UPIT_ID; errors from opening the note are ignored.
            If Not m_Reservation.UPIT_ID.Equals(Guid.Empty) Then
                DRATATO.mod_Functions.ShowNoteDetail(m_Reservation.UPIT_ID)
            End If
        Catch ex As Exception

        End Try
    End Sub



End Class
