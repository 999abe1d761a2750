' Each handler opens one retail report. It first checks its gates: licence flags, a configured
' retail warehouse ID, or the logged user's recapitulation permission. It then builds a fresh
' BASE_FILTER from the shared globals G_POSLOVNI_PROSTOR_MP, G_NAPLATNI_UREDJAJ_MP and
' G_MP_SKLADISTE, adds a default date range, and passes the filter to the report form's
' constructor. The report form is shown modally and disposed after it closes, so no click leaves
' state on this form or depends on an earlier one. An exception raised inside a handler's Try is
' reported through SHOW_EXCEPTION_MESSAGE, which gets only the message text.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Partial Public Class frm_IZV_CHOSE_MALOPRODAJA
    Inherits System.Windows.Forms.Form

    Private Sub btnRacuniPoNacPlacanja_Click(sender As Object, e As EventArgs) Handles btnRacuniPoNacPlacanja.Click
        Try
            ' When the permission check returns False the handler just returns, and shows no
            ' message itself. The same silent gate opens most of the recapitulation handlers
            ' below.
            If G_Korisnik_Logged.CanViewRecapitulationReports() = False Then Exit Sub
            Dim fFilter As New BASE_FILTER

            ' Both the premises ID and its label are copied from the shared retail premises,
            ' presumably so the report can filter by one and display the other.
            fFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            fFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            ' DateFrom and DateTo are the same moment, so the default range is the single instant
            ' of the click. For example, at 10:05 both hold today at 10:05, and any widening is
            ' left to the report form.
            fFilter.DateFrom = Now
            fFilter.DateTo = Now
            ' The same report class also serves the by-day button further down. This call passes
            ' False as the third argument, where that handler passes True and also fills the
            ' filter differently.
            Dim frm As New frm_IZV_ZBIRNO_NAC_PLAC_ORI(fFilter, False, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRacuniPoKorisnicima_Click(sender As Object, e As EventArgs) Handles btnRacuniPoKorisnicima.Click
        Try
            If G_Korisnik_Logged.CanViewRecapitulationReports() = False Then Exit Sub
            Dim fFilter As New BASE_FILTER

            fFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            fFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            fFilter.DateFrom = Now
            fFilter.DateTo = Now
            ' The filter matches the payment-method report, but this constructor takes only the
            ' filter and one flag.
            Dim frm As New frm_IZV_ZBIRNO_KORISNICI(fFilter, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnZapisnik_o_PromjeniCijena_Click(sender As Object, e As EventArgs) Handles btnZapisnik_o_PromjeniCijena.Click
        Try
            ' The goods-module licence is checked before the warehouse, so an unlicensed install
            ' gets the licence message even when no retail warehouse is set up.
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' A warehouse ID of 0 counts as no retail warehouse configured, and the report is not
            ' opened.
            If G_MP_SKLADISTE.ID = 0 Then
                MessageBox.Show("Nije definirano maloprodajno skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim fFilter As New BASE_FILTER
            fFilter.SKLADISTE = G_MP_SKLADISTE.NAZIV
            fFilter.SKLADISTE_ID = G_MP_SKLADISTE.ID
            ' The filter carries both a YEAR and a month-to-date range. Clicked on the 17th of a
            ' month at 10:05, DateFrom is the 1st at 00:00 and DateTo is the 17th at 10:05.
            fFilter.YEAR = Now.Year
            fFilter.DateFrom = New DateTime(Now.Year, Now.Month, 1)
            fFilter.DateTo = Now
            Dim frm As New frm_MP_ZPC_LISTA(fFilter, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnKnjigaPopisa_Click(sender As Object, e As EventArgs) Handles btnKnjigaPopisa.Click
        Try
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Same licence-then-warehouse order as the price-change record above.
            If G_MP_SKLADISTE.ID = 0 Then
                MessageBox.Show("Nije definirano maloprodajno skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim fFilter As New BASE_FILTER

            fFilter.SKLADISTE = G_MP_SKLADISTE.NAZIV
            fFilter.SKLADISTE_ID = G_MP_SKLADISTE.ID
            ' Only the warehouse and the current year are set. DateFrom and DateTo keep whatever
            ' defaults BASE_FILTER gives them.
            fFilter.YEAR = Now.Year
            Dim frm As New frm_MP_KNJIGA_POPISA(fFilter, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' No licence or permission check guards this report; it opens for any logged user.
    ''' </summary>
    Private Sub btnListaPologa_Click(sender As Object, e As EventArgs) Handles btnListaPologa.Click
        Try
            Dim fFilter As New BASE_FILTER

            fFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            fFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            ' Unlike the premises-only reports, this one also narrows to the shared retail cash
            ' device by ID and label.
            fFilter.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
            fFilter.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA
            ' AddDays keeps the time of day, so the range is the last seven 24-hour periods rather
            ' than whole days. At 10:05, DateFrom is 10:05 seven days earlier.
            fFilter.DateFrom = Now.AddDays(-7)
            fFilter.DateTo = Now
            Dim frm As New frm_MP_PoloziLista(fFilter, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDnevniBlagajnickiIzvjestaj_Click(sender As Object, e As EventArgs) Handles btnDnevniBlagajnickiIzvjestaj.Click
        Try
            ' The user is asked for a date first, prefilled with Now. Any dialog result other than
            ' OK opens no report.
            Dim MyForm As New DRATATO.frm_HELP_Date_ENTER("Unesite datum za koji želite kreirati dnevni blagajnički izvještaj", Now)
            If MyForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim fFilter As New BASE_FILTER
                fFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
                fFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
                fFilter.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
                fFilter.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA
                ' The chosen date is bounded by the same DateToMinHour/DateToMaxHour pair that the
                ' article recapitulation applies to Now. Both reports therefore get the range
                ' these helpers produce for one date.
                fFilter.DateFrom = DateToMinHour(MyForm.CHOSED_VALUE)
                fFilter.DateTo = DateToMaxHour(MyForm.CHOSED_VALUE)
                Dim frm As New frm_MP_DNEVNI_BLAG_IZVJESTAJ_ORIG(fFilter, False)
                frm.ShowDialog()
                frm.Dispose()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPrintEtikete_Click(sender As Object, e As EventArgs) Handles btnPrintEtikete.Click
        Try
            ' Label printing takes no filter and has no licence, warehouse or permission gate.
            Dim frm As New frm_MP_ETIKETA
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRekapUtrzak_Click(sender As Object, e As EventArgs) Handles btnRekapUtrzak.Click
        Try
            ' The warehouse check comes before the permission check, yet only the premises ends up
            ' in the filter. The warehouse is used purely as a gate here.
            If G_MP_SKLADISTE.ID = 0 Then
                MessageBox.Show("Nije definirano maloprodajno skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If G_Korisnik_Logged.CanViewRecapitulationReports() = False Then Exit Sub
            Dim fFilter As New BASE_FILTER
            fFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            fFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            ' The range runs from the 1st of the current month at 00:00 up to the moment of the
            ' click.
            fFilter.DateFrom = New DateTime(Now.Year, Now.Month, 1)
            fFilter.DateTo = Now
            Dim frm As New frm_FIN_DNEVNI_BLAG_IZVJESTAJ_REKAPITULACIJA(fFilter, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnUnsignedBills_Click(sender As Object, e As EventArgs) Handles btnUnsignedBills.Click
        Try
            Dim fFilter As New BASE_FILTER

            fFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            fFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            fFilter.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
            fFilter.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA
            ' This constructor takes only the filter: no dates and no second flag. The premises
            ' and cash device are the only restrictions passed.
            Dim frm As New frm_FIS_UnsignedBills(fFilter)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnArtNeuskl_Click(sender As Object, e As EventArgs) Handles btnArtNeuskl.Click
        Try
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Licence, then warehouse, as in the other goods-module reports.
            If G_MP_SKLADISTE.ID = 0 Then
                MessageBox.Show("Nije definirano maloprodajno skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim fFilter As New BASE_FILTER
            fFilter.SKLADISTE = G_MP_SKLADISTE.NAZIV
            fFilter.SKLADISTE_ID = G_MP_SKLADISTE.ID
            ' Only DateFrom is set, to the current moment. DateTo stays at the BASE_FILTER
            ' default.
            fFilter.DateFrom = Now
            Dim frm As New frm_MP_NeuskladjeniArtikli(fFilter, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btbRUC_Click(sender As Object, e As EventArgs) Handles btbRUC.Click
        Try
            ' The licence is checked before the user's permission, so a user without the module
            ' gets the licence message whatever their rights.
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If G_Korisnik_Logged.CanViewRecapitulationReports() = False Then Exit Sub
            Dim fFilter As New BASE_FILTER
            ' The range runs from the 1st of the current month to now, the same as the R1
            ' recapitulation and the discount recapitulation.
            fFilter.DateTo = Now
            fFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            fFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            fFilter.DateFrom = New DateTime(Now.Year, Now.Month, 1)
            Dim frm As New frm_IZV_FIN_RUC_BILL(fFilter, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRekap_R1_Click(sender As Object, e As EventArgs) Handles btnRekap_R1.Click
        Try
            ' Gated and filtered exactly like the margin report above. Only the report form
            ' differs.
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If G_Korisnik_Logged.CanViewRecapitulationReports() = False Then Exit Sub
            Dim fFilter As New BASE_FILTER
            fFilter.DateTo = Now
            fFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            fFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            fFilter.DateFrom = New DateTime(Now.Year, Now.Month, 1)
            Dim frm As New frm_IZV_MP_RekapRac(fFilter, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnKnjigaPrometa_Click(sender As Object, e As EventArgs) Handles btnKnjigaPrometa.Click
        Try
            ' The filter matches the deposit list: premises, cash device and the last seven
            ' 24-hour periods. Unlike the deposit list, it requires the recapitulation permission.
            If G_Korisnik_Logged.CanViewRecapitulationReports() = False Then Exit Sub
            Dim fFilter As New BASE_FILTER
            fFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            fFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            fFilter.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
            fFilter.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA
            fFilter.DateFrom = Now.AddDays(-7)
            fFilter.DateTo = Now
            Dim frm As New frm_MP_KNJIGA_PROMETA(fFilter, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRekapitulacijaPoArtiklimaPP_Click(sender As Object, e As EventArgs) Handles btnRekapitulacijaPoArtiklimaPP.Click
        Try
            If G_Korisnik_Logged.CanViewRecapitulationReports() = False Then Exit Sub
            Dim fFilter As New BASE_FILTER
            fFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            fFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            ' Both bounds come from today's date via the Min/Max helpers, rather than Now on both
            ' ends as in the payment-method report.
            fFilter.DateFrom = DateToMinHour(Now)
            fFilter.DateTo = DateToMaxHour(Now)
            Dim frm As New frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_PP(fFilter, False, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnProdajaPoDanima_Click(sender As Object, e As EventArgs) Handles btnProdajaPoDanima.Click
        Try
            If G_Korisnik_Logged.CanViewRecapitulationReports() = False Then Exit Sub
            Dim fFilter As New BASE_FILTER
            fFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            fFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            ' DateFrom is the month's first day at 00:00, and DateTo is passed through
            ' DateToMaxHour instead of being left at the current moment.
            fFilter.DateFrom = New DateTime(Now.Year, Now.Month, 1)
            fFilter.DateTo = DateToMaxHour(Now)
            Dim frm As New frm_IZV_PRODAJA_PERIODICNA_DANI(fFilter, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRekapitulacijaPoGrupamaArtikala_Click(sender As Object, e As EventArgs) Handles btnRekapitulacijaPoGrupamaArtikala.Click
        Try
            If G_Korisnik_Logged.CanViewRecapitulationReports() = False Then Exit Sub
            Dim fFilter As New BASE_FILTER
            fFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            fFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            ' Both bounds are the click moment, the same default as the payment-method and
            ' per-user reports.
            fFilter.DateFrom = Now
            fFilter.DateTo = Now
            Dim frm As New frm_IZV_REKAPITULACIJA_PRODAJE_PO_GRUPAMA_ARTIKALA(fFilter, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub UltraButton2_Click(sender As Object, e As EventArgs) Handles UltraButton2.Click
        Try
            ' This gate tests IS_Maloprodaja_Registered rather than the IS_Robno_Registered flag
            ' used by the other licence checks in this file.
            If Not G_LicenceStruct.IS_Maloprodaja_Registered Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If G_Korisnik_Logged.CanViewRecapitulationReports() = False Then Exit Sub
            Dim fFilter As New BASE_FILTER

            fFilter.DateTo = Now
            fFilter.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            fFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            fFilter.DateFrom = New DateTime(Now.Year, Now.Month, 1)
            ' INDEX is set to 1 here and in the advance recapitulation. How the value is read is
            ' up to the receiving report form.
            fFilter.INDEX = 1
            Dim frm As New frm_IZV_MP_RekapPopusta(fFilter, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListKupaca_Click(sender As Object, e As EventArgs) Handles btnListKupaca.Click
        Try
            If G_Korisnik_Logged.CanViewRecapitulationReports() = False Then Exit Sub
            Dim fFilter As New BASE_FILTER
            ' The range covers the whole current year to date: 1 January at 00:00 up to whatever
            ' DateToMaxHour returns for today.
            fFilter.DateFrom = New DateTime(Now.Year, 1, 1)
            fFilter.DateTo = DateToMaxHour(Now)
            Dim frm As New frm_IZV_FIN_RANG_LISTA_KUPACA(fFilter, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRekapAvansa_Click(sender As Object, e As EventArgs) Handles btnRekapAvansa.Click
        Try
            If G_Korisnik_Logged.CanViewRecapitulationReports() = False Then Exit Sub
            Dim fFilter As New BASE_FILTER
            ' Only INDEX is set. No dates, premises or device are passed, so every other field
            ' keeps its BASE_FILTER default.
            fFilter.INDEX = 1
            Dim frm As New frm_IZV_REKAPITULACIJA_AVANSA(fFilter, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRacuniPoNacPlacanjaByDay_Click(sender As Object, e As EventArgs) Handles btnRacuniPoNacPlacanjaByDay.Click
        Try
            If G_Korisnik_Logged.CanViewRecapitulationReports() = False Then Exit Sub
            Dim fFilter As New BASE_FILTER
            ' Unlike the single-day payment-method button, no premises is put into the filter. The
            ' range is month-to-date, and True is passed as the third constructor argument.
            fFilter.DateFrom = New DateTime(Now.Year, Now.Month, 1)
            fFilter.DateTo = Now
            Dim frm As New frm_IZV_ZBIRNO_NAC_PLAC_ORI(fFilter, False, True)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnIOS_Click(sender As Object, e As EventArgs) Handles btnIOS.Click
        Try
            If G_Korisnik_Logged.CanViewRecapitulationReports() = False Then Exit Sub
            Dim fFilter As New BASE_FILTER
            fFilter.DateFrom = Now
            ' The ID must be assigned before the next line, because the name lookup reads it back
            ' from the filter. Swapping the two lines would look up the default ID instead.
            fFilter.PAYMENT_TYPE_ID = GetPaymentTypeTransakcijski()
            fFilter.PAYMENT_TYPE = GetPaymentTypeNameByID(fFilter.PAYMENT_TYPE_ID)
            Dim frm As New frm_IZV_IOS(fFilter, False, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
