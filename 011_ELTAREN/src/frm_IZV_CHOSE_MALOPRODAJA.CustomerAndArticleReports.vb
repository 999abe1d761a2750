' Opens the retail report and list dialogs from this form's buttons. Each handler first checks
' guards held in global state: the goods-module licence, the user's permissions, local settings,
' or whether a retail warehouse is configured. It then builds a BASE_FILTER preset with a default
' period and the current retail premises, payment device or warehouse, and hands it to a report
' form. That form is shown modally and disposed once the user closes it. A failed
' CanViewRecapitulationReports check returns silently, while licence, setting and warehouse checks
' show an information message before exiting.
Imports DRATATO
Partial Public Class frm_IZV_CHOSE_MALOPRODAJA
    Inherits System.Windows.Forms.Form

    Private Sub btnKarticaKupca_Click(sender As Object, e As EventArgs) Handles btnKarticaKupca.Click
        Try

            ' Returns without any message when the user lacks recapitulation rights, so the button
            ' simply appears to do nothing.
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return

            ' The period runs from 1 January of the current year up to the current moment, and the
            ' payment type is preset to the transactional one.
            Dim F As New BASE_FILTER With {.DateFrom = New Date(Now.Year, 1, 1), .DateTo = Now, .PAYMENT_TYPE_ID = GetPaymentTypeTransakcijski()}
            ' The name is looked up from the ID so the filter carries both the ID and its display
            ' text.
            F.PAYMENT_TYPE = GetPaymentTypeNameByID(F.PAYMENT_TYPE_ID)
            Dim b As New frm_IZV_KARTICA_KUPCA(F, False, False)

            ' ShowDialog blocks until the report closes, so Dispose runs only afterwards; if
            ' ShowDialog throws, Dispose is skipped and the catch shows the error.
            b.ShowDialog()
            b.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    Private Sub btnProdajaPoMjesecima_Click(sender As Object, e As EventArgs) Handles btnProdajaPoMjesecima.Click

        Try


            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return


            Dim F As New BASE_FILTER
            F.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            F.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            F.DateFrom = New Date(Now.Year, 1, 1)
            ' The year-to-date end is passed through DateToMaxHour here instead of using Now
            ' directly as the other handlers do.
            F.DateTo = DateToMaxHour(Now)
            Dim B As New frm_IZV_PRODAJA_PERIODICNA_MJESECI(F, False)

            B.ShowDialog()
            B.Dispose()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnZaduzenja_Click(sender As Object, e As EventArgs) Handles btnZaduzenja.Click
        ' This handler has no Try block and no permission check, so any exception from building or
        ' showing the list is not routed through SHOW_EXCEPTION_MESSAGE.
        Dim F As New BASE_FILTER
        ' Both flags are enabled with index 0 as the initial selection passed to the list form.
        F.IS_OZ = True
        F.OZ_INDEX = 0
        F.IS_PLACANJE = True
        F.PLACANJE_INDEX = 0
        Dim FZL As New frm_FIN_ZaduzenjaLista(F, False)
        FZL.ShowDialog()
        FZL.Dispose()
    End Sub

    Private Sub btnBillClose_Click(sender As Object, e As EventArgs) Handles btnBillClose.Click
        Try

            ' The option is gated by a local setting; when it is off, the user gets a message and
            ' nothing opens.
            If G_Postavke_LOCAL.DO_BANKA_ZATVARANJA_UI_RACUNA = False Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim F As New BASE_FILTER
            F.IS_PLACANJE = True

            'naplata racuni su uplaceni 
            F.PLACANJE_INDEX = 1

            ' Restricting to the transactional payment type means only bills paid that way appear
            ' for closing.
            F.PAYMENT_TYPE_ID = GetPaymentTypeTransakcijski()
            F.PAYMENT_TYPE = GetPaymentTypeNameByID(F.PAYMENT_TYPE_ID)

            ' Scopes the list to the payment device currently used by this retail station.
            F.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
            F.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA

            Dim F_BLA As New frm_FIN_BillList_Administration(F, False, False)
            F_BLA.ShowDialog()
            F_BLA.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub UltraButton1_Click(sender As Object, e As EventArgs) Handles UltraButton1.Click
        Try

            ' The licence is checked before the permission, so an unlicensed installation shows
            ' its message even to users without report rights.
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return

            Dim F As New BASE_FILTER
            F.DateTo = Now
            F.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            F.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            ' The period runs from the first day of the current month up to now.
            F.DateFrom = New Date(Now.Year, Now.Month, 1)
            Dim FDP As New frm_IZV_FIN_RUC_ARTICAL(F, False)
            FDP.ShowDialog()
            FDP.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDnevnaPromjenaCijena_Click(sender As Object, e As EventArgs) Handles btnDnevnaPromjenaCijena.Click
        Try

            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' An ID of 0 is treated as no retail warehouse being configured, and the handler stops
            ' there.
            If G_MP_SKLADISTE.ID = 0 Then
                MessageBox.Show("Nije definirano maloprodajno skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim F As New BASE_FILTER
            F.SKLADISTE = G_MP_SKLADISTE.NAZIV
            F.SKLADISTE_ID = G_MP_SKLADISTE.ID
            F.DateFrom = New Date(Now.Year, Now.Month, 1)
            F.DateTo = Now
            Dim f_pl As New frm_MP_IZV_PromjeneCijena(F, False, False)
            f_pl.ShowDialog()
            f_pl.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnArtikliCjenik_Click(sender As Object, e As EventArgs) Handles btnArtikliCjenik.Click
        Try

            ' Opens with an empty filter and no permission check, so the article form starts from
            ' its own defaults.
            Dim F As New frm_IZV_ARTIKLI(New BASE_FILTER, False, False)
            F.ShowDialog()
            F.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRekapProizvođač_Click(sender As Object, e As EventArgs) Handles btnRekapUvoznik.Click
        Try
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return

            ' The button's caption is passed to the report form together with a month-to-date
            ' filter.
            Dim f_izv As New frm_IZV_FIN_PRODAJA_UVOZNIK(New BASE_FILTER With {.DateFrom = New Date(Now.Year, Now.Month, 1), .DateTo = Now}, btnRekapUvoznik.Text)
            f_izv.ShowDialog()
            f_izv.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnArtiklRacuni_Click(sender As Object, e As EventArgs) Handles btnArtiklRacuni.Click
        Try

            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return

            Dim F As New BASE_FILTER
            F.DateFrom = New Date(Now.Year, Now.Month, 1)
            F.DateTo = Now

            Dim FIZ As New frm_IZV_FIN_BILL_ARTIKLI_POJEDINACNI(F, False)
            FIZ.ShowDialog()
            FIZ.Dispose()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnKnjigaPopisaGroupDoc_Click(sender As Object, e As EventArgs) Handles btnKnjigaPopisaGroupDoc.Click
        Try
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Uses And, so both flags are always evaluated; only a user who lacks warehouse rights
            ' and is not an admin is blocked, and admins pass regardless.
            If G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL = False And G_Korisnik_Logged.IsAdmin = False Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If G_MP_SKLADISTE.ID = 0 Then
                MessageBox.Show("Nije definirano maloprodajno skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim F As New BASE_FILTER
            F.SKLADISTE = G_MP_SKLADISTE.NAZIV
            F.SKLADISTE_ID = G_MP_SKLADISTE.ID

            ' This report is filtered by year rather than by a date range.
            F.YEAR = Now.Year

            Dim f_pl As New frm_MP_KNJIGA_POPISA_GROUP(F, False)
            f_pl.ShowDialog()
            f_pl.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnArtiklRacuniUlazni_Click(sender As Object, e As EventArgs) Handles btnArtiklRacuniUlazni.Click
        Try

            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return


            ' Constructed without a filter, so the initial criteria come from the form itself.
            Dim FIZ As New frm_IZV_FIN_ULAZNI_RACUNI_ARTIKLI_POJED
            FIZ.ShowDialog()
            FIZ.Dispose()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class
