' Click handlers in this part of the form each open a modal report, list or administration window.
' Most follow one pattern: check licence and user permissions from globals, build a BASE_FILTER
' with default dates and the current business premises or warehouse, pass it to the target form's
' constructor, show it with ShowDialog and then dispose it. The globals (G_Korisnik_Logged,
' G_LicenceStruct, G_POSLOVNI_PROSTOR_MP/VP, G_MP_SKLADISTE, G_Postavke_DB) are only read here.
' The one write to shared state is m_RELOAD_SETTINGS, set after the item list reports a change.
' Exceptions from building or showing a window go to SHOW_EXCEPTION_MESSAGE instead of
' propagating, except in btnZaduzenja_Click, which has no Try block.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.Mod_Main

Partial Public Class frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R
    Inherits System.Windows.Forms.Form


    Private Sub btnKnjigovodstvo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOdrzavanje.Click
        Try
            ' VB's Or evaluates both operands, so both properties are read every time. Passing
            ' needs either admin rights or the recap-report flag. A refused user gets a message
            ' box instead of the silent return used by the handlers that check
            ' CanViewRecapitulationReports.
            If Not (G_Korisnik_Logged.IsAdmin Or G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS) Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim f As New frm_ADMIN_ODRZAVANJE
            f.ShowDialog()
            ' A form shown with ShowDialog is hidden, not disposed, when it closes, so Dispose is
            ' called explicitly once the dialog returns.
            f.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnProdajaPoDanima_Click(sender As Object, e As EventArgs) Handles btnProdajaPoDanima.Click
        Try
            ' Without the permission the handler returns without showing any message of its own;
            ' the same silent guard opens most report handlers below.
            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub
            Dim filter As New BASE_FILTER
            filter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            filter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora

            ' The default range starts at midnight on the first day of the current month. For
            ' example, clicking on the 17th gives a range from the 1st of that month up to the
            ' value DateToMaxHour returns for the current moment.
            filter.DateFrom = New Date(Now.Year, Now.Month, 1)
            filter.DateTo = DateToMaxHour(Now)

            Dim data As New frm_IZV_PRODAJA_PERIODICNA_DANI(filter, False)
            data.ShowDialog()
            data.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRekapitulacijaPoGrupamaArtikala_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRekapitulacijaPoGrupamaArtikala.Click
        Try
            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub
            Dim filter As New BASE_FILTER
            filter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            filter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora

            ' Both bounds are set to the same current moment, with no DateToMinHour/DateToMaxHour
            ' adjustment, unlike the other sales reports.
            filter.DateFrom = Now
            filter.DateTo = Now
            Dim data As New frm_IZV_REKAPITULACIJA_PRODAJE_PO_GRUPAMA_ARTIKALA(filter, False)
            data.WindowState = FormWindowState.Maximized
            data.ShowDialog()
            data.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub UltraButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton2.Click
        Try
            ' The licence check runs before the permission check, so an unlicensed installation
            ' shows its message to every user, admin or not.
            If Not G_LicenceStruct.IS_Maloprodaja_Registered Then
                MessageBox.Show("Nelicencirani modul maloprodaje!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub
            Dim filter As New BASE_FILTER

            filter.DateTo = Now
            filter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            filter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora

            filter.DateFrom = New Date(Now.Year, Now.Month, 1)
            ' INDEX is set to 1 and passed through unchanged to the discount recap form.
            filter.INDEX = 1
            Dim frm As New frm_IZV_MP_RekapPopusta(filter, False)
            frm.WindowState = FormWindowState.Maximized
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub btnListKupaca_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListKupaca.Click
        Try
            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub

            ' Despite its name, frm is the filter object. No business premises is set, and the
            ' range runs from the first of January of the current year.
            Dim frm As New BASE_FILTER

            frm.DateFrom = New Date(Now.Year, 1, 1)
            frm.DateTo = DateToMaxHour(Now)
            Dim data As New frm_IZV_FIN_RANG_LISTA_KUPACA(frm, False)
            data.WindowState = FormWindowState.Maximized
            data.ShowDialog()
            data.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub btnOFFER_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOFFER.Click
        Try
            ' Opens without any licence or permission check.
            Dim frm As New frm_Admin_Offer
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub btnRekapAvansa_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRekapAvansa.Click
        Try
            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub
            Dim filter As New BASE_FILTER
            ' Only INDEX is set; the filter's dates and premises keep whatever defaults
            ' BASE_FILTER provides.
            filter.INDEX = 1

            Dim data As New frm_IZV_REKAPITULACIJA_AVANSA(filter, False)
            data.WindowState = FormWindowState.Maximized
            data.ShowDialog()
            data.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub btnRacuniPoNacPlacanjaByDay_Click(sender As Object, e As EventArgs) Handles btnRacuniPoNacPlacanjaByDay.Click
        Try
            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub
            Dim filter As New BASE_FILTER()
            filter.DateFrom = New Date(Now.Year, Now.Month, 1)
            filter.DateTo = Now
            ' Same month-to-date range as the daily sales report, but DateTo is Now without
            ' DateToMaxHour, and the form gets an extra third argument True.
            Dim IZV As New frm_IZV_ZBIRNO_NAC_PLAC_ORI(filter, False, True)
            IZV.WindowState = FormWindowState.Maximized
            IZV.ShowDialog()
            IZV.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnGrupeArtikalaTouch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGrupeArtikalaTouch.Click
        Try
            ' The inner Try shows any error from the list form. The outer Catch can then only
            ' receive an exception raised by SHOW_EXCEPTION_MESSAGE itself, and it leaves without
            ' any message.
            Try
                ' The item list is opened with a fixed set of constructor arguments;
                ' btnPomagala_Click uses the same call with 40 and 750 in place of 7 and 700.
                Dim frm As New frm_ITEM_LIST(False, 7, True, 700, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
                frm.ShowDialog()
                ' ISChanged is read after the dialog closes and before Dispose. The handler only
                ' ever sets m_RELOAD_SETTINGS to True and never clears it.
                If frm.ISChanged Then m_RELOAD_SETTINGS = True
                frm.Dispose()
            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub btnListaDuznika_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListaDuznika.Click
        Try
            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub
            Dim filter As New BASE_FILTER()

            ' The payment type ID is fetched first and its name is then looked up from that same
            ' ID, so the filter's ID and displayed name always agree.
            filter.PAYMENT_TYPE_ID = DRATATO.mod_Functions.GetPaymentTypeTransakcijski
            filter.PAYMENT_TYPE = DRATATO.mod_Functions.GetPaymentTypeNameByID(filter.PAYMENT_TYPE_ID)

            Dim frm As New frm_IZV_FIN_LISTA_DUZNIKA(filter, False)
            frm.WindowState = FormWindowState.Maximized
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnIOS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnIOS.Click
        Try
            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub
            Dim filter As New BASE_FILTER()

            ' Only DateFrom is set, to the current moment; no DateTo is given before the form is
            ' opened.
            filter.DateFrom = Now

            filter.PAYMENT_TYPE_ID = DRATATO.mod_Functions.GetPaymentTypeTransakcijski
            filter.PAYMENT_TYPE = DRATATO.mod_Functions.GetPaymentTypeNameByID(filter.PAYMENT_TYPE_ID)
            Dim frm As New frm_IZV_IOS(filter, False, False)
            frm.WindowState = FormWindowState.Maximized
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnKarticaKupca_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnKarticaKupca.Click
        Try
            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub
            Dim filter As New BASE_FILTER()
            ' Customer card defaults to a year-to-date range, from the first of January to now,
            ' filtered to the same payment type as the debtor list.
            filter.DateFrom = New Date(Now.Year, 1, 1)
            filter.DateTo = Now
            filter.PAYMENT_TYPE_ID = DRATATO.mod_Functions.GetPaymentTypeTransakcijski
            filter.PAYMENT_TYPE = DRATATO.mod_Functions.GetPaymentTypeNameByID(filter.PAYMENT_TYPE_ID)
            Dim frm As New frm_IZV_KARTICA_KUPCA(filter, False, False)
            frm.WindowState = FormWindowState.Maximized
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnProdajaPoMjesecima_Click(sender As Object, e As EventArgs) Handles btnProdajaPoMjesecima.Click
        Try
            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub
            Dim filter As New BASE_FILTER
            filter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            filter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            ' Monthly sales default to the current year, from the first of January up to
            ' DateToMaxHour of today.
            filter.DateFrom = New Date(Now.Year, 1, 1)

            filter.DateTo = DateToMaxHour(Now)
            Dim f As New frm_IZV_PRODAJA_PERIODICNA_MJESECI(filter, False)
            f.ShowDialog()
            f.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnArtiklRacuni_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnArtiklRacuni.Click
        Try
            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub
            ' A fresh BASE_FILTER with no fields set is passed, so the report starts from the
            ' filter's defaults.
            Dim frm As New frm_IZV_FIN_BILL_ARTIKLI_POJEDINACNI(New BASE_FILTER, False)
            frm.WindowState = FormWindowState.Maximized
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnZaduzenja_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnZaduzenja.Click
        ' This handler has no Try block and no permission check. An exception here propagates out
        ' of the click event instead of reaching SHOW_EXCEPTION_MESSAGE.
        Dim filter As New BASE_FILTER

        ' Both the IS_OZ and IS_PLACANJE switches are turned on, with their index values reset to
        ' 0, before the list form reads the filter.
        filter.IS_OZ = True
        filter.OZ_INDEX = 0

        filter.IS_PLACANJE = True
        filter.PLACANJE_INDEX = 0

        Dim s As New frm_FIN_ZaduzenjaLista(filter, False)
        s.WindowState = FormWindowState.Maximized
        s.ShowDialog()
        s.Dispose()
    End Sub

    Private Sub btnStanjeSkladistaNoNabPrice_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnStanjeSkladistaNoNabPrice.Click
        Try
            ' Checks run in a fixed order: robno licence, then warehouse permission (or admin),
            ' then a configured retail warehouse. Each failure shows its own message and stops.
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If Not (G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL Or G_Korisnik_Logged.IsAdmin) Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' An ID of 0 is treated as "no retail warehouse configured"; the report is not opened
            ' in that case.
            If G_MP_SKLADISTE.ID = 0 Then
                MessageBox.Show("Nije definirano maloprodajno skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm As New BASE_FILTER
            ' DateFrom, not DateTo, receives DateToMaxHour(Now), giving a stock-as-of point in
            ' time.
            frm.DateFrom = DateToMaxHour(Now)
            ' The warehouse name is looked up by ID here, whereas the price-change handler below
            ' copies G_MP_SKLADISTE.NAZIV directly.
            frm.SKLADISTE = mod_Functions.GetSkladisteName_BySklad_ID(G_MP_SKLADISTE.ID)
            frm.SKLADISTE_ID = G_MP_SKLADISTE.ID

            Dim data As New frm_RM_IZV_SkladisteNoNabPrice(frm, False, False, False, False)
            data.ShowDialog()
            data.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDnevnaPromjenaCijena_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDnevnaPromjenaCijena.Click
        Try
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Only the licence and warehouse are checked here; no user permission is tested before
            ' the price-change report opens.
            If G_MP_SKLADISTE.ID = 0 Then
                MessageBox.Show("Nije definirano maloprodajno skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim filter As New BASE_FILTER
            filter.SKLADISTE = G_MP_SKLADISTE.NAZIV
            filter.SKLADISTE_ID = G_MP_SKLADISTE.ID

            filter.DateFrom = New Date(Now.Year, Now.Month, 1)
            filter.DateTo = Now

            Dim f As New frm_MP_IZV_PromjeneCijena(filter, False, False)
            f.ShowDialog()
            f.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnArtikliPonude_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnArtikliPonude.Click
        Try
            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub
            Dim frm As New frm_IZV_FIN_PONUDE_ARTIKLI_POJED()
            frm.WindowState = FormWindowState.Maximized
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListBlockedCompanies_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListBlockedCompanies.Click
        Try
            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub
            Dim frm As New frm_IZV_LISTA_BLOKIRANIH_FIRMI(False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRekapitulacijaPoArtiklimaGroup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRekapitulacijaPoArtiklimaGroup.Click
        Try
            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub
            Dim filter As New BASE_FILTER
            ' This report uses the VP business premises, while the other sales reports in this
            ' file use the MP one.
            filter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_VP.ID
            filter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_VP.v_oznaka_poslovnog_prostora

            ' DateToMinHour is applied to the first of the month and DateToMaxHour to now, so both
            ' ends of the month-to-date range are adjusted.
            filter.DateFrom = DateToMinHour(New Date(Now.Year, Now.Month, 1))
            filter.DateTo = DateToMaxHour(Now)
            Dim data As New frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_GROUP(filter, False, False)
            data.WindowState = FormWindowState.Maximized
            data.ShowDialog()
            data.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnVaga_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVaga.Click
        Try
            Dim sc As New frm_Admin_VAGA
            ' LoadData is called on the new form before ShowDialog, so its data is populated by
            ' this caller rather than by showing the window.
            sc.LoadData()
            sc.ShowDialog()
            sc.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRecepti_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRecepti.Click
        Try

            ' Opens without any licence or permission check, with an empty filter and fixed flag
            ' arguments.
            Dim frm As New frm_Recepti_Lista(New BASE_FILTER, False, False, True)
            frm.WindowState = FormWindowState.Maximized
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListSO_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListSO.Click
        Try

            ' Not binds tighter than And, so the handler refuses only when the Prodaja licence is
            ' missing and the FIN_HAVE_SELLER_ORDERS setting is also off. Either one alone is
            ' enough to continue.
            If Not G_LicenceStruct.IS_Prodaja_Registered And Not G_Postavke_DB.FIN_HAVE_SELLER_ORDERS Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Unlike the other permission checks in this file, IsAdmin does not bypass this test;
            ' only USR_CAN_ADMINISTRATE_SO is consulted.
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_SO Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim filter As New BASE_FILTER
            ' The filter is pre-filled with the logged-in user's ID and a display name built as
            ' first name, a space, then last name. INDEX and YEAR are both set to 0.
            filter.KorisnikID = G_Korisnik_Logged.ID
            filter.Korisnik = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME
            filter.INDEX = 0
            filter.YEAR = 0

            Dim frm As New frm_FIN_SellerOrderList_Administration(filter, False)
            frm.WindowState = FormWindowState.Maximized
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRECEPTI_TO_HZZO_FILE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRECEPTI_TO_HZZO_FILE.Click
        Try
            ' Opens the export window directly, with no licence or permission check.
            Dim s As New frm_RECEPTI_IZVOZ_HZZO()
            s.ShowDialog()
            s.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPomagala_Click(sender As Object, e As EventArgs) Handles btnPomagala.Click
        Try
            ' Same item-list call as the touch item groups button, with 40 and 750 as the
            ' differing arguments. ISChanged is not checked here, so closing this list never sets
            ' m_RELOAD_SETTINGS.
            Dim frm As New frm_ITEM_LIST(False, 40, True, 750, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
