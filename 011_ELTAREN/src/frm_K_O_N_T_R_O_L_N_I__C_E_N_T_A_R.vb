' A control-centre form whose button handlers each open a modal child form (settings, lists,
' reports, warehouse documents), build its filter from global state, wait for it to close and then
' dispose it. On load, local settings (G_Postavke_LOCAL) and database settings (G_POSTAVKE_DB)
' decide which buttons are enabled. Most handlers pass through guards in a fixed order before
' opening anything: warehouse-module licence, then user permission, then a configured retail
' warehouse. Settings dialogs that report IsChanged set the shared m_RELOAD_SETTINGS flag. Escape,
' F10 and F11 give keyboard access to closing and two of the handlers.
Imports System.Windows.Forms
Imports System
Imports System.Data.SqlClient
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language
Partial Public Class frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls declared WithEvents so that Handles clauses in this class can attach event handlers
    ''' to them.
    ''' </summary>
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnFiskalitacija As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents UltraToolbarsDockArea3 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsDockArea4 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsDockArea2 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsDockArea1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

    ''' <summary>
    ''' Escape closes the form, F10 and F11 run two button handlers directly, and every other key is
    ''' handed to ShowPrecaci with the original event args.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Close()
        ElseIf e.KeyCode = Keys.F10 Then
            ' Nothing is passed for sender and args, which is harmless because btnRacuniList_Click
            ' reads neither argument.
            Me.btnRacuniList_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F11 Then
            Me.btnRekapitulacijaPoArtiklimaPP_Click(Nothing, Nothing)
        Else
            ShowPrecaci(e)
        End If

    End Sub

    ''' <summary>
    ''' Applies theme colours and turns feature buttons on or off from configuration flags. If any
    ''' step throws, the remaining assignments are skipped with no message, so the later controls
    ''' keep the state they had before loading.
    ''' </summary>
    Private Sub frm_Admin_Chose_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            BackColor = Var_Color_FormBackground

            '--------------------------------------------------------------------------------
            '---  CHANGE COLOR IF LOCAL SETTINGS
            '--------------------------------------------------------------------------------
            btnPonude.Enabled = G_Postavke_LOCAL.MP_HAVE_PONUDE
            ' One local flag drives btnBillClose, btnZiro, btnListaDuznika, btnIOS and
            ' btnKarticaKupca, so these five buttons are always enabled or disabled together.
            btnBillClose.Enabled = G_Postavke_LOCAL.DO_BANKA_ZATVARANJA_UI_RACUNA
            btnZiro.Enabled = G_Postavke_LOCAL.DO_BANKA_ZATVARANJA_UI_RACUNA
            btnListaDuznika.Enabled = G_Postavke_LOCAL.DO_BANKA_ZATVARANJA_UI_RACUNA
            btnIOS.Enabled = G_Postavke_LOCAL.DO_BANKA_ZATVARANJA_UI_RACUNA
            btnKarticaKupca.Enabled = G_Postavke_LOCAL.DO_BANKA_ZATVARANJA_UI_RACUNA

            btnZaduzenja.Enabled = G_Postavke_LOCAL.FIN_HAVE_ZADUZENJA
            ' These three buttons are controlled by a database-level flag rather than a local one,
            ' so they follow the shared configuration instead of this workstation's settings.
            btnRecepti.Enabled = G_POSTAVKE_DB.FIN_HAVE_HZZO_RECEPTI
            btnPomagala.Enabled = G_POSTAVKE_DB.FIN_HAVE_HZZO_RECEPTI
            btnRECEPTI_TO_HZZO_FILE.Enabled = G_POSTAVKE_DB.FIN_HAVE_HZZO_RECEPTI
            btnListSO.Enabled = G_POSTAVKE_DB.FIN_HAVE_SELLER_ORDERS

            ' The MONRI button depends only on the database flag FIN_MONRY_PAYMENT_ACTIVE.
            btnMONRI.Enabled = G_POSTAVKE_DB.FIN_MONRY_PAYMENT_ACTIVE

            ' The maintenance button stays clickable in both cases. Only its colour changes:
            ' LightGreen when maintenance is active, LightSalmon otherwise.
            If G_Postavke_LOCAL.ODRZAVANJE_SUSTAVA_ACTIVE Then
                btnOdrzavanje.Appearance.BackColor = Color.LightGreen
            Else
                btnOdrzavanje.Appearance.BackColor = Color.LightSalmon
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs)
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Opens the POS print settings modally. Once the dialog closes, a reported change sets
    ''' m_RELOAD_SETTINGS to True. This form only ever sets that flag and never clears it.
    ''' </summary>
    Private Sub btnSistemSetings_Click(sender As System.Object, e As System.EventArgs) Handles btnSystemSetings.Click
        Try
            Dim p_frm_ADMIN_ISPIS_POS As New frm_ADMIN_ISPIS_POS
            p_frm_ADMIN_ISPIS_POS.ShowDialog()

            ' IsChanged is read after ShowDialog returns and before Dispose, while the dialog
            ' object is still usable.
            If p_frm_ADMIN_ISPIS_POS.IsChanged Then m_RELOAD_SETTINGS = True

            p_frm_ADMIN_ISPIS_POS.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Setting DialogResult on a form shown modally closes it and returns Cancel to whoever opened
    ''' this control centre.
    ''' </summary>
    Private Sub btnClose_Click_1(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#Region "FILLING ARTIKLI"
    Private Sub btnNaciniPlacanja_Click(sender As System.Object, e As System.EventArgs) Handles btnNaciniPlacanja.Click

        Try

            Dim p_frm_BASE_PaymentTypeista As New DRATATO.frm_BASE_PaymentTypeista(False, False, True, False, False)
            ' ShowDialog blocks until the child form closes. A form shown this way is not disposed
            ' automatically, which is why every handler here calls Dispose afterwards.
            p_frm_BASE_PaymentTypeista.ShowDialog()
            p_frm_BASE_PaymentTypeista.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnArtikli_Click(sender As System.Object, e As System.EventArgs) Handles btnArtikli.Click
        Try
            Dim p_frm_ARTIKLI As New frm_IZV_ARTIKLI(New DRATATO.BASE_FILTER, False, False)
            p_frm_ARTIKLI.ShowDialog()
            p_frm_ARTIKLI.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnGrupeArtikala_Click(sender As System.Object, e As System.EventArgs) Handles btnGrupeArtikala.Click
        Try

            ' Only administrators may open article groups. Anyone else gets a message, and the
            ' method returns before the list form is created.
            If G_Korisnik_Logged.IsAdmin = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            Dim p_frm_IZV_GRUPA As New frm_FIN_ArtikalGrupaLista(False)
            p_frm_IZV_GRUPA.ShowDialog()
            p_frm_IZV_GRUPA.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnKorisnici_Click(sender As System.Object, e As System.EventArgs) Handles btnKorisnici.Click
        Try
            Dim p_frm_BASE_UserList_1 As New DRATATO.frm_BASE_UserList_1(False, True, False)
            p_frm_BASE_UserList_1.ShowDialog()
            p_frm_BASE_UserList_1.Dispose()
        Catch ex As Exception
            ' This handler reports errors with its own MessageBox, using a caption from
            ' SetControlStatic, instead of SHOW_EXCEPTION_MESSAGE.
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnFirme_Click(sender As System.Object, e As System.EventArgs) Handles btnFirme.Click
        ' There is no Try block here, so any exception from ShowCompanyList is not caught by this
        ' handler.
        DRATATO.mod_Functions.ShowCompanyList()
    End Sub

    Private Sub btnKontakti_Click(sender As System.Object, e As System.EventArgs) Handles btnKontakti.Click
        Try
            Dim p_frm_BaseContactList As New DRATATO.frm_BASE_ContactList(False, False)
            p_frm_BaseContactList.ShowDialog()
            p_frm_BaseContactList.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to btnFIS.Click. It opens the fiscalisation settings
    ''' and raises m_RELOAD_SETTINGS when they change.
    ''' </summary>
    Private Sub btnSystemSetingsBase_Click(sender As System.Object, e As System.EventArgs) Handles btnFIS.Click
        Try
            Dim x_frm_ADMIN_FISKALIZACIJA_MP As New frm_ADMIN_FISKALIZACIJA_MP
            x_frm_ADMIN_FISKALIZACIJA_MP.ShowDialog()

            If x_frm_ADMIN_FISKALIZACIJA_MP.IsChanged Then m_RELOAD_SETTINGS = True

            x_frm_ADMIN_FISKALIZACIJA_MP.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnLicenca_Click(sender As System.Object, e As System.EventArgs) Handles btnLicenca.Click
        Try
            Dim p_frm_BASE_licence As New DRATATO.frm_BASE_licence
            p_frm_BASE_licence.ShowDialog()
            p_frm_BASE_licence.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, DRATATO.mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Wired to btnSetingsFiskalizacija, this handler opens frm_ADMIN_MALOPRODAJA and uses the same
    ''' IsChanged-to-reload pattern.
    ''' </summary>
    Private Sub btnSetingsFiskalizacija_Click(sender As System.Object, e As System.EventArgs) Handles btnSetingsFiskalizacija.Click

        Try
            Dim p_frm_ADMIN_MALOPRODAJA As New frm_ADMIN_MALOPRODAJA
            p_frm_ADMIN_MALOPRODAJA.ShowDialog()

            If p_frm_ADMIN_MALOPRODAJA.IsChanged Then m_RELOAD_SETTINGS = True

            p_frm_ADMIN_MALOPRODAJA.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, DRATATO.mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Lists bills for the current business premises, bounded by DateToMinHour and DateToMaxHour
    ''' applied to the same Now value. F10 reaches this handler as well.
    ''' </summary>
    Private Sub btnRacuniList_Click(sender As System.Object, e As System.EventArgs) Handles btnRacuniList.Click
        Try
            Dim p_FILTER As New DRATATO.BASE_FILTER
            ' CInt converts the premises ID. A value that cannot convert or does not fit in an
            ' Integer throws, and the Catch below reports it.
            p_FILTER.POSLOVNI_PROSTOR_ID = CInt(G_POSLOVNI_PROSTOR_MP.ID)
            p_FILTER.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora

            p_FILTER.DateFrom = DRATATO.Mod_Main.DateToMinHour(Now)
            p_FILTER.DateTo = DRATATO.Mod_Main.DateToMaxHour(Now)
            Dim p_frm_BillList As New frm_MP_BillList(p_FILTER, False)
            p_frm_BillList.WindowState = FormWindowState.Maximized
            p_frm_BillList.ShowDialog()
            p_frm_BillList.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Although named for payment methods, this handler runs on btnRacuniPoPorezima. A user without
    ''' recapitulation rights is turned away silently, with no message. The filter sets no business
    ''' premises, only dates.
    ''' </summary>
    Private Sub btnRacuniPoNacPlacanja_Click(sender As System.Object, e As System.EventArgs) Handles btnRacuniPoPorezima.Click

        Try

            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Exit Sub

            Dim p_FILTER As New DRATATO.BASE_FILTER

            ' Month-to-date range. If Now is the 17th at 10:00, the range runs from the 1st at
            ' 00:00 to the 17th at 10:00.
            p_FILTER.DateFrom = New DateTime(Now.Year, Now.Month, 1)
            p_FILTER.DateTo = Now

            Dim p_frm_IZV_ZBIRNO_TAX_DANI As New frm_IZV_ZBIRNO_TAX_DANI(p_FILTER, False, True)

            p_frm_IZV_ZBIRNO_TAX_DANI.WindowState = FormWindowState.Maximized
            p_frm_IZV_ZBIRNO_TAX_DANI.ShowDialog()
            p_frm_IZV_ZBIRNO_TAX_DANI.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Per-user recapitulation for the current premises. Like the tax report, it exits silently
    ''' when the user lacks recapitulation rights.
    ''' </summary>
    Private Sub btnRacuniPoKorisnicima_Click(sender As System.Object, e As System.EventArgs) Handles btnRacuniPoKorisnicima.Click
        Try

            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Exit Sub

            Dim p_FILTER As New DRATATO.BASE_FILTER

            p_FILTER.POSLOVNI_PROSTOR_ID = CInt(G_POSLOVNI_PROSTOR_MP.ID)
            p_FILTER.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora

            ' Both bounds are set to the same current moment. Any widening to a full day is left
            ' to the report form.
            p_FILTER.DateFrom = Now
            p_FILTER.DateTo = Now

            Dim p_frm_IZV_ZBIRNO_KORISNICI As New frm_IZV_ZBIRNO_KORISNICI(p_FILTER, False)
            p_frm_IZV_ZBIRNO_KORISNICI.WindowState = FormWindowState.Maximized
            p_frm_IZV_ZBIRNO_KORISNICI.ShowDialog()
            p_frm_IZV_ZBIRNO_KORISNICI.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region 'Filling artikli

    Private Sub btnBackup_DB_Click(sender As System.Object, e As System.EventArgs) Handles btnBackup_DB.Click
        ' The database backup is started directly, with no Try block in this handler.
        DRATATO.mod_Functions.BACKUP_DATABASE("", "", False)
    End Sub

    ''' <summary>
    ''' Opens the warehouse journal for document type 1. The licence check comes first, then the
    ''' permission check. Unlike the handlers further down, it does not test for a zero warehouse
    ''' ID.
    ''' </summary>
    Private Sub btnPrimke_Click(sender As System.Object, e As System.EventArgs) Handles btnPrimke.Click
        Try
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' And evaluates both properties. Access is refused only when the user lacks the
            ' warehouse right and is also not an admin. For example, no right with admin passes,
            ' and right without admin passes.
            If G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL = False And G_Korisnik_Logged.IsAdmin = False Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim p_FILTER As New DRATATO.BASE_FILTER

            p_FILTER.SKLADISTE = G_MP_SKLADISTE.NAZIV
            p_FILTER.SKLADISTE_ID = G_MP_SKLADISTE.ID
            ' DOKUMENT_ID is the only filter difference between this handler and the next, which
            ' passes 2 to the same journal form.
            p_FILTER.DOKUMENT_ID = 1

            Dim p_frm_RM_DnevnikSkladista_o As New frm_RM_DnevnikSkladista_o(p_FILTER, False, 2)
            p_frm_RM_DnevnikSkladista_o.WindowState = FormWindowState.Maximized
            p_frm_RM_DnevnikSkladista_o.ShowDialog()
            p_frm_RM_DnevnikSkladista_o.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' This handler has the same licence and permission guards as btnPrimke_Click and opens the
    ''' same journal form, but with DOKUMENT_ID 2.
    ''' </summary>
    Private Sub btnMeđuskladišnice_Click(sender As System.Object, e As System.EventArgs) Handles btnMeđuskladišnice.Click
        Try

            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL = False And G_Korisnik_Logged.IsAdmin = False Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim p_FILTER As New DRATATO.BASE_FILTER

            p_FILTER.SKLADISTE = G_MP_SKLADISTE.NAZIV
            p_FILTER.SKLADISTE_ID = G_MP_SKLADISTE.ID
            p_FILTER.DOKUMENT_ID = 2

            Dim p_frm_RM_DnevnikSkladista_o As New frm_RM_DnevnikSkladista_o(p_FILTER, False, 2)
            p_frm_RM_DnevnikSkladista_o.WindowState = FormWindowState.Maximized
            p_frm_RM_DnevnikSkladista_o.ShowDialog()
            p_frm_RM_DnevnikSkladista_o.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the price-change record list. It adds a third guard: a zero G_MP_SKLADISTE.ID counts
    ''' as no retail warehouse configured, and the method stops with a message.
    ''' </summary>
    Private Sub btnZapisnik_o_PromjeniCijena_Click(sender As System.Object, e As System.EventArgs) Handles btnZapisnik_o_PromjeniCijena.Click
        Try
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL = False And G_Korisnik_Logged.IsAdmin = False Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            If G_MP_SKLADISTE.ID = 0 Then
                MessageBox.Show("Nije definirano maloprodajno skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim p_FILTER As New DRATATO.BASE_FILTER

            p_FILTER.SKLADISTE = G_MP_SKLADISTE.NAZIV
            p_FILTER.SKLADISTE_ID = G_MP_SKLADISTE.ID
            ' Both YEAR and a month-to-date date range are set, so the list receives the year as
            ' well as the range from the 1st of this month until now.
            p_FILTER.YEAR = Now.Year
            p_FILTER.DateFrom = New DateTime(Now.Year, Now.Month, 1)
            p_FILTER.DateTo = Now
            Dim p_frm_ZPC_LISTA As New frm_MP_ZPC_LISTA(p_FILTER, False)
            p_frm_ZPC_LISTA.ShowDialog()
            p_frm_ZPC_LISTA.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the stock report for the retail warehouse, using the same three guards as the
    ''' price-change handler.
    ''' </summary>
    Private Sub btnStanjeSkladista_Click(sender As System.Object, e As System.EventArgs) Handles btnStanjeSkladista.Click
        Try
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL = False And G_Korisnik_Logged.IsAdmin = False Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            If G_MP_SKLADISTE.ID = 0 Then
                MessageBox.Show("Nije definirano maloprodajno skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim p_FILTER As New DRATATO.BASE_FILTER

            ' Only DateFrom is set, to DateToMaxHour of Now, so the report receives a single
            ' cut-off point rather than a range.
            p_FILTER.DateFrom = DRATATO.Mod_Main.DateToMaxHour(Now)
            ' The warehouse name is looked up by ID through GetSkladisteName_BySklad_ID here,
            ' where the other handlers copy G_MP_SKLADISTE.NAZIV.
            p_FILTER.SKLADISTE = GetSkladisteName_BySklad_ID(G_MP_SKLADISTE.ID)
            p_FILTER.SKLADISTE_ID = G_MP_SKLADISTE.ID
            Dim p_frm_RM_IZV_Skladiste As New frm_RM_IZV_Skladiste(p_FILTER, False, False)
            p_frm_RM_IZV_Skladiste.ShowDialog()
            p_frm_RM_IZV_Skladiste.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the inventory book after the same three guards as the stock report.
    ''' </summary>
    Private Sub btnKnjigaPopisa_Click(sender As System.Object, e As System.EventArgs) Handles btnKnjigaPopisa.Click
        Try
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL = False And G_Korisnik_Logged.IsAdmin = False Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            If G_MP_SKLADISTE.ID = 0 Then
                MessageBox.Show("Nije definirano maloprodajno skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim p_FILTER As New DRATATO.BASE_FILTER

            p_FILTER.SKLADISTE = G_MP_SKLADISTE.NAZIV
            p_FILTER.SKLADISTE_ID = G_MP_SKLADISTE.ID
            ' Only the current year is passed. No date range is set for the inventory book.
            p_FILTER.YEAR = Now.Year

            Dim p_frm_MP_KNJIGA_POPISA As New frm_MP_KNJIGA_POPISA(p_FILTER, False)
            p_frm_MP_KNJIGA_POPISA.ShowDialog()
            p_frm_MP_KNJIGA_POPISA.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Article sales recapitulation for the retail warehouse. The licence is checked first, then
    ''' recapitulation rights (a silent exit, with no message), then that a warehouse ID is
    ''' configured.
    ''' </summary>
    Private Sub btnRekapitulacijaPoArtiklima_Click(sender As System.Object, e As System.EventArgs) Handles btnRekapitulacijaPoArtiklima.Click
        Try
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Exit Sub

            If G_MP_SKLADISTE.ID = 0 Then
                MessageBox.Show("Nije definirano maloprodajno skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim p_FILTER As New DRATATO.BASE_FILTER
            p_FILTER.SKLADISTE = G_MP_SKLADISTE.NAZIV
            p_FILTER.SKLADISTE_ID = G_MP_SKLADISTE.ID
            ' As with the per-user report, both bounds are the same instant taken from Now when
            ' the button is clicked.
            p_FILTER.DateFrom = Now
            p_FILTER.DateTo = Now

            Dim p_frm_MP_REKAPITULACIJA_PRODAJE_ARTIKLI_SKLADISTE As New frm_MP_REKAPITULACIJA_PRODAJE_ARTIKLI_SKLADISTE(p_FILTER, False)
            p_frm_MP_REKAPITULACIJA_PRODAJE_ARTIKLI_SKLADISTE.ShowDialog()
            p_frm_MP_REKAPITULACIJA_PRODAJE_ARTIKLI_SKLADISTE.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class
