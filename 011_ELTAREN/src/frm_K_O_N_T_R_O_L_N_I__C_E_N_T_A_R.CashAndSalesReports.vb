' Gives this form's buttons a common launch pattern for reports, lists and admin dialogs. Most
' handlers first check globals such as the licence, the logged user's rights or local settings and
' exit early if a check fails. They then fill a BASE_FILTER from globals for the current premises,
' device or warehouse plus a date range built from Now, show the child form modally and dispose of
' it. The only state kept on this form is m_RELOAD_SETTINGS. Exceptions from any step are passed
' to SHOW_EXCEPTION_MESSAGE, except in the help handler.
Imports DRATATO

Partial Public Class frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public so code outside these handlers can read it after the printer admin dialog closes;
    ''' nothing shown ever sets it back to False.
    ''' </summary>
    Public m_RELOAD_SETTINGS As Boolean = False

    ''' <summary>
    ''' The dialog is loaded before it is shown, and its ISChanged flag is read only after
    ''' ShowDialog returns, while the form still exists and before Dispose.
    ''' </summary>
    Private Sub btnADMIN_POS_PRINTER_Click_1(sender As Object, e As EventArgs) Handles btnADMIN_POS_PRINTER.Click
        Try
            Dim l_frm As New frm_ADMIN_POS_PRINTER
            l_frm.LoadData()
            l_frm.ShowDialog()
            ' A closed dialog with no change leaves the flag as it was, so one earlier change
            ' still counts.
            If l_frm.ISChanged = True Then
                m_RELOAD_SETTINGS = True
            End If
            l_frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListaPologa_Click(sender As Object, e As EventArgs) Handles btnListaPologa.Click
        Try

            Dim lFilter As New BASE_FILTER
            lFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            lFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            lFilter.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
            lFilter.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA
            ' The range starts at DateToMinHour of yesterday and ends at DateToMaxHour of today,
            ' so a click at 14:05 covers both calendar days, not just the last 24 hours.
            lFilter.DateFrom = DateToMinHour(Now.AddDays(-1))
            lFilter.DateTo = DateToMaxHour(Now)

            Dim lfrm As New frm_MP_PoloziLista(lFilter, False)
            lfrm.ShowDialog()
            lfrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDnevniBlagajnickiIzvjestaj_Click(sender As Object, e As EventArgs) Handles btnDnevniBlagajnickiIzvjestaj.Click
        Try


            ' The date prompt starts at today; its chosen value is read only after it closes with
            ' OK.
            Dim lFrm As New frm_HELP_Date_ENTER("Unesite datum za koji želite kreirati dnevni blagajnički izvještaj", Now)
            If lFrm.ShowDialog = DialogResult.OK Then
                Dim lfilter As New BASE_FILTER
                lfilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
                lfilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
                lfilter.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
                lfilter.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA
                ' Both bounds come from the one chosen date, so the report covers a single day,
                ' from DateToMinHour to DateToMaxHour of that value.
                lfilter.DateFrom = DateToMinHour(lFrm.CHOSED_VALUE)
                lfilter.DateTo = DateToMaxHour(lFrm.CHOSED_VALUE)

                Dim l_frm As New frm_MP_DNEVNI_BLAG_IZVJESTAJ_ORIG(lfilter, False)
                l_frm.ShowDialog()
                l_frm.Dispose()
            End If
            ' The date prompt is disposed whether the user confirmed or cancelled, because this
            ' line sits outside the If.
            lFrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnTaxes_Click(sender As Object, e As EventArgs) Handles btnTaxes.Click
        Try
            Dim lFrm As New frm_BASE_TAX_Lista(False)
            lFrm.ShowDialog()
            lFrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRekapUtrzak_Click(sender As Object, e As EventArgs) Handles btnRekapUtrzak.Click
        Try
            ' A warehouse ID of 0 counts as not configured, and the check runs before the rights
            ' check even though this filter never uses the warehouse.
            If G_MP_SKLADISTE.ID = 0 Then
                MessageBox.Show("Nije definirano maloprodajno skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' When the user lacks this right the handler returns here with no message of its own.
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Exit Sub

            Dim lFilter As New BASE_FILTER
            ' When this local setting is True the premises fields are left at BASE_FILTER's
            ' defaults, so the recap is not narrowed to the current premises.
            If G_Postavke_LOCAL.FIN_NO_PP_IN_REKAPITULACIJA_UTRZAKA = False Then
                lFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
                lFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            End If
            ' Month-to-date: a click on 17 March at 14:05 gives 1 March 00:00 to 17 March 14:05.
            lFilter.DateFrom = New Date(Now.Year, Now.Month, 1)
            lFilter.DateTo = Now

            Dim lfrm As New frm_FIN_DNEVNI_BLAG_IZVJESTAJ_REKAPITULACIJA(lFilter, False)
            lfrm.ShowDialog()
            lfrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnIventura_Click(sender As Object, e As EventArgs) Handles btnIventura.Click
        Try
            ' Checks run in order: licence, then user rights; each failure shows its own message
            ' and stops.
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' And evaluates both sides, and the user is blocked only when both are False, so an
            ' admin passes without the warehouse right.
            If G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL = False And G_Korisnik_Logged.IsAdmin = False Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim lFilter As New BASE_FILTER
            lFilter.SKLADISTE = G_MP_SKLADISTE.NAZIV
            lFilter.SKLADISTE_ID = G_MP_SKLADISTE.ID
            ' Year-to-date from 1 January 00:00 of the current year up to the current moment.
            lFilter.DateFrom = New Date(Now.Year, 1, 1)
            lFilter.DateTo = Now

            Dim l_frm As New frm_RM_INVENTURA_Administration(lFilter, False)
            l_frm.ShowDialog()
            l_frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Fills only the premises and device fields; no date range is set before the form is opened.
    ''' </summary>
    Private Sub btnUnsignedBills_Click(sender As Object, e As EventArgs)
        Try
            Dim lFilter As New BASE_FILTER
            lFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            lFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            lFilter.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
            lFilter.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA
            Dim l_frm As New frm_FIS_UnsignedBills(lFilter
                                         )
            l_frm.ShowDialog()
            l_frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Try
            ' The PDF path is built from the application folder plus a HELP subfolder; any failure
            ' to open it is swallowed with no message, unlike the other handlers.
            StartProces(My.Application.Info.DirectoryPath & "\HELP\Upute_Telravo_Maloprodaja.pdf")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnArtNeuskl_Click(sender As Object, e As EventArgs) Handles btnArtNeuskl.Click
        Try
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL = False And G_Korisnik_Logged.IsAdmin = False Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Runs after the licence and rights checks, so an unlicensed user sees the licence
            ' message even when no warehouse is set.
            If G_MP_SKLADISTE.ID = 0 Then
                MessageBox.Show("Nije definirano maloprodajno skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim lFilter As New BASE_FILTER
            lFilter.SKLADISTE = G_MP_SKLADISTE.NAZIV
            lFilter.SKLADISTE_ID = G_MP_SKLADISTE.ID
            ' Only the start date is set, to the current moment; DateTo keeps its BASE_FILTER
            ' default.
            lFilter.DateFrom = Now

            Dim l_frm As New frm_MP_NeuskladjeniArtikli(lFilter, False)
            l_frm.ShowDialog()
            l_frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnLokalnePostavke_Click(sender As Object, e As EventArgs) Handles btnLokalnePostavke.Click
        Try
            Dim lFrm As New frm_ADMIN_LOCAL_FINANCE(False)
            lFrm.ShowDialog()
            lFrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnA4_Click(sender As Object, e As EventArgs) Handles btnA4.Click
        Try
            Dim lfrm As New frm_Admin_BILL_A4_A5
            lfrm.ShowDialog()
            lfrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPonude_Click(sender As Object, e As EventArgs) Handles btnPonude.Click
        Try
            Dim lFilterOffer As New BASE_FILTER
            ' The filter carries both the logged user's ID and a display name joined as first
            ' name, space, last name.
            lFilterOffer.KorisnikID = G_Korisnik_Logged.ID
            lFilterOffer.Korisnik = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME
            ' The starting status index comes from local settings rather than a fixed value.
            lFilterOffer.INDEX = G_Postavke_LOCAL.FIN_OFFER_STATUS_INDEX

            Dim lfrm As New frm_FIN_OfferList_Administration(lFilterOffer, False)
            ' WindowState is set before ShowDialog so the dialog opens maximized.
            lfrm.WindowState = FormWindowState.Maximized
            lfrm.ShowDialog()
            lfrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' InitializeComponent creates the designer controls that the Handles clauses attach to, so it
    ''' must run before any button can fire.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btbRUC_Click(sender As Object, e As EventArgs) Handles btbRUC.Click
        Try
            ' Same gate as the next handler: licence check with a message, then a silent exit on
            ' missing recap rights.
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Exit Sub

            Dim l_filter As New BASE_FILTER
            l_filter.DateTo = Now
            l_filter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            l_filter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            ' Month-to-date on the current premises; DateTo is set first but both values come from
            ' the same click time.
            l_filter.DateFrom = New Date(Now.Year, Now.Month, 1)

            Dim l_frm As New frm_IZV_FIN_RUC_ARTICAL(l_filter, False)
            l_frm.ShowDialog()
            l_frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRekap_R1_Click(sender As Object, e As EventArgs) Handles btnRekap_R1.Click
        Try
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Exit Sub

            Dim l_filter As New BASE_FILTER
            l_filter.DateTo = Now
            l_filter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            l_filter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            l_filter.DateFrom = New Date(Now.Year, Now.Month, 1)

            Dim l_frm As New frm_IZV_MP_RekapRac(l_filter, False)
            l_frm.WindowState = FormWindowState.Maximized
            l_frm.ShowDialog()
            l_frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This handler is wired to btnFinRekapProdaje despite its name; it fetches the data itself and
    ''' prints it, instead of opening a list form.
    ''' </summary>
    Private Sub btnRekapSklDoc_Click(sender As Object, e As EventArgs) Handles btnFinRekapProdaje.Click
        Try
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Exit Sub

            ' The interval prompt defaults to the first day of the current month through now; the
            ' user may change both ends.
            Dim I_Frm_Datum As New frm_HELP_DateInterval_ENTER("Interval prodaje", New Date(Now.Year, Now.Month, 1), Now)
            If I_Frm_Datum.ShowDialog = DialogResult.OK Then
                Dim lFilter As New BASE_FILTER
                ' Both bounds are copied from the prompt as chosen, with no DateToMinHour or
                ' DateToMaxHour applied.
                lFilter.DateTo = I_Frm_Datum.CHOSED_TO
                lFilter.DateFrom = I_Frm_Datum.CHOSED_FROM

                Dim lfrm As New frm_BASE_DB_Get
                ' The numeric action code is passed along with the filter; the result is read from
                ' ResObj only after the dialog closes and only if isOK is True.
                lfrm.SetAction(1214, lFilter)
                lfrm.ShowDialog()

                If lfrm.isOK = True Then
                    ' CType throws if ResObj is not a DataSet; that error is caught by the outer
                    ' handler and shown as a message.
                    Dim lDs As DataSet = CType(lfrm.ResObj, DataSet)
                    Dim lfrmRep As New frm_Report
                    ' The header reads like "Interval od: <from> do: <to>" with the base currency
                    ' ISO code on a second line.
                    Dim lHeader As String = "Interval od: " & DateToString(lFilter.DateFrom, False) & " do: " & DateToString(lFilter.DateTo, False)
                    lHeader = lHeader & vbNewLine & "Valuta: " & G_Postavke_DB.BASE_VALUTA_ISO

                    ' The report window is shown only when the print setup returns True, but it is
                    ' disposed either way.
                    If lfrmRep.ISPIS_Financijska_Rekapitulacija_Pprodaje(lfrmRep.rptViewer.LocalReport, lDs, lHeader) = True Then
                        lfrmRep.ShowDialog()
                    End If
                    lfrmRep.Dispose()
                Else
                    ' On failure the error text comes from the fetch dialog's m_bw_ErrMess, and
                    ' the fetch dialog is still disposed below.
                    MessageBox.Show(lfrm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                lfrm.Dispose()
            End If

            I_Frm_Datum.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListUlazRacuna_Click(sender As Object, e As EventArgs) Handles btnListUlazRacuna.Click
        Try
            ' Non-admins need both bill-viewing rights; missing either one is enough to block.
            ' Admins pass regardless.
            If (G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS = False Or G_Korisnik_Logged.USR_CAN_VIEW_ALL_NP_PP_BILLS = False) And G_Korisnik_Logged.IsAdmin = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim lFilter As New BASE_FILTER
            ' The same IS_PLACANJE and PLACANJE_INDEX pair is set again in btnBillClose_Click.
            lFilter.IS_PLACANJE = True
            lFilter.PLACANJE_INDEX = 1

            Dim l_frm As New frm_FIN_UlazniRacunAdministration(lFilter, False)
            l_frm.WindowState = FormWindowState.Maximized
            l_frm.ShowDialog()
            l_frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnKnjigaPrometa_Click(sender As Object, e As EventArgs) Handles btnKnjigaPrometa.Click
        Try
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Exit Sub

            Dim lFilter As New BASE_FILTER
            lFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            lFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            lFilter.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
            lFilter.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA

            ' AddDays keeps the time of day: a click on 17 March at 14:05 starts the range at 10
            ' March 14:05, not at midnight.
            lFilter.DateFrom = Now.AddDays(-7)
            lFilter.DateTo = Now

            Dim l_frm As New frm_MP_KNJIGA_PROMETA(lFilter, False)
            l_frm.ShowDialog()
            l_frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRekapitulacijaPoArtiklimaPP_Click(sender As Object, e As EventArgs) Handles btnRekapitulacijaPoArtiklimaPP.Click
        Try
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Exit Sub

            Dim lFilter As New BASE_FILTER
            lFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            lFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            ' Today only, from DateToMinHour to DateToMaxHour of the current date, on the current
            ' premises.
            lFilter.DateFrom = DateToMinHour(Now)
            lFilter.DateTo = DateToMaxHour(Now)

            Dim l_frm As New frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_PP(lFilter, False, False)
            l_frm.WindowState = FormWindowState.Maximized
            l_frm.ShowDialog()
            l_frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnNU_Click(sender As Object, e As EventArgs) Handles btnNU.Click
        Try
            ' Opened with Nothing as the second argument and no filter, unlike most handlers here.
            Dim l_frm As New frm_FIS_NaplatniUredjajLista(False, Nothing)
            l_frm.ShowDialog()
            l_frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPP_Click(sender As Object, e As EventArgs) Handles btnPP.Click
        Try
            Dim l_frm As New frm_FIS_PoslovniProstorLista(False)
            l_frm.ShowDialog()
            l_frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnBillClose_Click(sender As Object, e As EventArgs) Handles btnBillClose.Click
        Try
            ' This local setting switches the option off entirely, for every user, before any
            ' filter is built.
            If G_Postavke_LOCAL.DO_BANKA_ZATVARANJA_UI_RACUNA = False Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim lFilter As New BASE_FILTER
            lFilter.IS_PLACANJE = True
            lFilter.PLACANJE_INDEX = 1
            ' The ID must be set before the next line, because the payment type name is looked up
            ' from it.
            lFilter.PAYMENT_TYPE_ID = GetPaymentTypeTransakcijski()
            lFilter.PAYMENT_TYPE = GetPaymentTypeNameByID(lFilter.PAYMENT_TYPE_ID)
            lFilter.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
            lFilter.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA

            Dim l_frm As New frm_FIN_BillList_Administration(lFilter, False, False)
            l_frm.WindowState = FormWindowState.Maximized
            l_frm.ShowDialog()
            l_frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnZiro_Click(sender As Object, e As EventArgs) Handles btnZiro.Click
        Try
            ' Shares this setting gate with btnBillClose_Click, but also applies the rights check
            ' below.
            If G_Postavke_LOCAL.DO_BANKA_ZATVARANJA_UI_RACUNA = False Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Only USR_CAN_VIEW_ALL_BILLS is tested here, with no IsAdmin alternative as in
            ' btnListUlazRacuna_Click.
            If G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim lFilter As New BASE_FILTER
            ' The user ID is 0 while the name field still holds the logged user's name, unlike
            ' btnPonude_Click, which passes the real ID.
            lFilter.KorisnikID = 0
            lFilter.Korisnik = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME
            lFilter.IS_OZ = True
            lFilter.OZ_INDEX = 0

            lFilter.IS_UPLATA = True
            lFilter.UPLATA_INDEX = 0

            Dim l_frm As New frm_FIN_UplateIsplate1(lFilter, False, True)
            l_frm.WindowState = FormWindowState.Maximized
            l_frm.ShowDialog()
            l_frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
