' Code behind a report menu form, where each button opens one report. A handler first checks the
' user's permission, then builds a new DRATATO.BASE_FILTER and fills it with default dates, a
' business space, a device or a payment type read from global objects. It then opens the matching
' report form modally with that filter and disposes it after it closes. The handlers share no
' state with each other; they only read the same globals. Most of them stop silently when
' G_Korisnik_Logged.CanViewRecapitulationReports is False. The unsigned bills and article price
' list handlers have no check, and the not-factured delivery notes handler checks
' USR_CAN_ADMINISTRATE_BILLS and shows a message instead.
Imports System.Windows.Forms
Imports DRATATO.mod_Global.G_Korisnik
Imports Infragistics.Win.UltraWinGrid


Imports DRATATO
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Functions
Imports System.Globalization
Imports CultureInfo = System.Globalization.CultureInfo
Imports Newtonsoft.Json

Partial Public Class frm_IZV_CHOSE_0
    Inherits System.Windows.Forms.Form

    Private Sub btnListaDuznika_Click(sender As Object, e As EventArgs) Handles btnListaDuznika.Click
        ' The permission guard below exits without any message, so a user who lacks
        ' CanViewRecapitulationReports sees the click do nothing. The same silent guard is
        ' repeated in most handlers of this form.
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            ' A fresh filter is built on every click, so values one report leaves in its filter
            ' never carry into the next report. No dates are set here, so the date fields keep
            ' whatever a new BASE_FILTER holds.
            Dim vFilter As New DRATATO.BASE_FILTER
            ' The name is looked up from the id stored on this line, so these two assignments must
            ' stay in this order, or the name would be looked up from an unset id.
            vFilter.PAYMENT_TYPE_ID = GetPaymentTypeTransakcijski()
            vFilter.PAYMENT_TYPE = GetPaymentTypeNameByID(vFilter.PAYMENT_TYPE_ID)
            Dim frm As New frm_IZV_FIN_LISTA_DUZNIKA(vFilter, False)
            ' ShowDialog blocks until the report closes. A form shown modally is only hidden when
            ' closed, not disposed, which is why Dispose is called explicitly right after it.
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            ' Only ex.Message reaches the user; the exception type and stack trace are dropped
            ' here.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListKupaca_Click(sender As Object, e As EventArgs) Handles btnListKupaca.Click
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            Dim vFilter As New DRATATO.BASE_FILTER
            ' Year-to-date range. DateFrom is midnight on 1 January of the current year, while
            ' DateTo is the current moment passed through DateToMaxHour.
            vFilter.DateFrom = New Date(Now.Year, 1, 1)
            vFilter.DateTo = DateToMaxHour(Now)
            'uglavnom dok nije izvjestaj - prazno - u prazno je Lista kupaca
            Dim frm As New frm_IZV_FIN_RANG_LISTA_KUPACA(vFilter, False)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRacuniPoNacPlacanja_Click(sender As Object, e As EventArgs) Handles btnRacuniPoNacPlacanja.Click
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            Dim vFilter As New DRATATO.BASE_FILTER
            ' Month-to-date range. A click on the 15th at 10:30 gives DateFrom = the 1st of that
            ' month at 00:00 and DateTo = the 15th at 10:30, because Now is used raw with no hour
            ' wrapper.
            vFilter.DateFrom = New Date(Now.Year, Now.Month, 1)
            vFilter.DateTo = Now
            ' Opens the same report form as btnRacuniPoNacPlacanjaByDay with the same date
            ' defaults. The only difference between the two buttons is this third argument, False
            ' here and True there.
            Dim frm As New frm_IZV_ZBIRNO_NAC_PLAC_ORI(vFilter, False, False)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRacuniPoKorisnicima_Click(sender As Object, e As EventArgs) Handles btnRacuniPoKorisnicima.Click
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            ' The filter is passed with nothing set, so the report starts from a default
            ' BASE_FILTER.
            Dim vFilter As New DRATATO.BASE_FILTER
            Dim frm As New frm_IZV_ZBIRNO_KORISNICI(vFilter, False)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRUC_Click(sender As Object, e As EventArgs) Handles btnRUC.Click
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            Dim vFilter As New DRATATO.BASE_FILTER
            vFilter.DateTo = Now
            vFilter.DateFrom = New Date(Now.Year, Now.Month, 1)
            ' Device and business space both come from G_NAPLATNI_UREDJAJ_VP, so the space here is
            ' the one stored on the device object. The article recapitulation handlers read
            ' G_POSLOVNI_PROSTOR_VP instead, so the two groups start with different locations
            ' whenever those globals disagree.
            vFilter.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_VP.ID
            vFilter.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_VP.OZNAKA
            vFilter.POSLOVNI_PROSTOR_ID = G_NAPLATNI_UREDJAJ_VP.POSLOVNI_PROSTOR_ID
            vFilter.POSLOVNI_PROSTOR = G_NAPLATNI_UREDJAJ_VP.POSLOVNI_PROSTOR
            Dim ofrmIZV As New frm_IZV_FIN_RUC_BILL(vFilter, False)
            ofrmIZV.ShowDialog()
            ofrmIZV.Dispose()
            ofrmIZV = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnUnsignedBills_Click(sender As Object, e As EventArgs) Handles btnUnsignedBills.Click
        Try
            ' This handler has no permission check, so any logged-in user can open the unsigned
            ' bills form. It also reads the MP globals, where the other handlers read VP.
            Dim vFilter As New DRATATO.BASE_FILTER
            'USED ONLY FOR FINANSIALNA KARTICA
            vFilter.POSLOVNI_PROSTOR_ID = CInt(G_POSLOVNI_PROSTOR_MP.ID)
            vFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            vFilter.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
            vFilter.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_MP.OZNAKA

            ' This constructor takes only the filter, with no Boolean flags.
            Dim frm As New frm_FIS_UnsignedBills(vFilter)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRekapitulacijaPoArtiklima_Click(sender As Object, e As EventArgs) Handles btnRekapitulacijaPoArtiklima.Click
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            Dim vFilter As New DRATATO.BASE_FILTER
            vFilter.POSLOVNI_PROSTOR_ID = CInt(G_POSLOVNI_PROSTOR_VP.ID)
            vFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_VP.v_oznaka_poslovnog_prostora
            ' Here both ends of the range are wrapped: DateFrom is the first of the current month
            ' through DateToMinHour, and DateTo is the current moment through DateToMaxHour.
            vFilter.DateFrom = DateToMinHour(New Date(Now.Year, Now.Month, 1))
            vFilter.DateTo = DateToMaxHour(Now)
            Dim frm As New frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_PP(vFilter, False, False)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnProdajaPoDanima_Click(sender As Object, e As EventArgs) Handles btnProdajaPoDanima.Click
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            Dim vFilter As New DRATATO.BASE_FILTER
            vFilter.POSLOVNI_PROSTOR_ID = CInt(G_POSLOVNI_PROSTOR_VP.ID)
            vFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_VP.v_oznaka_poslovnog_prostora

            ' Unlike the article recapitulation handler, DateFrom is not passed through
            ' DateToMinHour. New Date(year, month, 1) already carries a time of 00:00.
            vFilter.DateFrom = New Date(Now.Year, Now.Month, 1)
            vFilter.DateTo = DateToMaxHour(Now)

            Dim frm As New frm_IZV_PRODAJA_PERIODICNA_DANI(vFilter, False)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRekapitulacijaPoGrupamaArtikala_Click(sender As Object, e As EventArgs) Handles btnRekapitulacijaPoGrupamaArtikala.Click
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            Dim vFilter As New DRATATO.BASE_FILTER
            vFilter.POSLOVNI_PROSTOR_ID = CInt(G_POSLOVNI_PROSTOR_VP.ID)
            vFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_VP.v_oznaka_poslovnog_prostora
            ' DateFrom and DateTo both hold the same instant, time of day included. A click at
            ' 10:30 gives a range from today 10:30 to today 10:30.
            vFilter.DateFrom = Now()
            vFilter.DateTo = Now()
            Dim frm As New frm_IZV_REKAPITULACIJA_PRODAJE_PO_GRUPAMA_ARTIKALA(vFilter, False)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRekapAvansa_Click(sender As Object, e As EventArgs) Handles btnRekapAvansa.Click
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            Dim vFilter As New DRATATO.BASE_FILTER
            ' The filter carries no dates or location for this report; INDEX is its only preset
            ' value.
            vFilter.INDEX = 1 'VP
            Dim frm As New frm_IZV_REKAPITULACIJA_AVANSA(vFilter, False)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnArtikliCjenik_Click(sender As Object, e As EventArgs) Handles btnArtikliCjenik.Click
        Try
            ' No permission check here either, and the filter is empty, so the price list opens
            ' for any user with default filter values.
            Dim vFilter As New DRATATO.BASE_FILTER
            Dim frm As New frm_IZV_ARTIKLI(vFilter, False, False)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnRacuniPoNacPlacanjaByDay_Click(sender As Object, e As EventArgs) Handles btnRacuniPoNacPlacanjaByDay.Click
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            Dim vFilter As New DRATATO.BASE_FILTER
            vFilter.DateFrom = New Date(Now.Year, Now.Month, 1)
            vFilter.DateTo = Now
            ' The True third argument is the only difference from btnRacuniPoNacPlacanja, which
            ' passes False with the same month-to-date range.
            Dim frm As New frm_IZV_ZBIRNO_NAC_PLAC_ORI(vFilter, False, True)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub btnRekapUtrzaka_Click(sender As Object, e As EventArgs) Handles btnRekapUtrzaka.Click
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            Dim vFilter As New DRATATO.BASE_FILTER
            ' Month-to-date range, from midnight on the first of the month to the raw current
            ' moment.
            vFilter.DateFrom = New Date(Now.Year, Now.Month, 1)
            vFilter.DateTo = Now
            Dim frm As New frm_FIN_DNEVNI_BLAG_IZVJESTAJ_REKAPITULACIJA(vFilter, False)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnIOS_Click(sender As Object, e As EventArgs) Handles btnIOS.Click
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            Dim vFilter As New DRATATO.BASE_FILTER
            ' Only DateFrom is set, to the current moment; DateTo keeps the value of a new filter.
            ' The payment type is set by id first, then its name is looked up from that id.
            vFilter.DateFrom = Now
            vFilter.PAYMENT_TYPE_ID = GetPaymentTypeTransakcijski()
            vFilter.PAYMENT_TYPE = GetPaymentTypeNameByID(vFilter.PAYMENT_TYPE_ID)
            Dim frm As New frm_IZV_IOS(vFilter, False, False)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnKarticaKupca_Click(sender As Object, e As EventArgs) Handles btnKarticaKupca.Click
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            Dim vFilter As New DRATATO.BASE_FILTER
            ' Year-to-date range, but DateTo is the raw Now, while the customer list handler wraps
            ' the same end in DateToMaxHour.
            vFilter.DateFrom = New Date(Now.Year, 1, 1)
            vFilter.DateTo = Now
            vFilter.PAYMENT_TYPE_ID = GetPaymentTypeTransakcijski()
            vFilter.PAYMENT_TYPE = GetPaymentTypeNameByID(vFilter.PAYMENT_TYPE_ID)
            Dim frm As New frm_IZV_KARTICA_KUPCA(vFilter, False, False)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Empty Paint handler: the subscription adds nothing to how the panel draws.
    ''' </summary>
    Private Sub pan1_Paint(sender As Object, e As PaintEventArgs) Handles pan1.Paint

    End Sub

    Private Sub btnProdajaPoMjesecima_Click(sender As Object, e As EventArgs) Handles btnProdajaPoMjesecima.Click
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            Dim vFilter As New DRATATO.BASE_FILTER
            vFilter.POSLOVNI_PROSTOR_ID = CInt(G_POSLOVNI_PROSTOR_VP.ID)
            vFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_VP.v_oznaka_poslovnog_prostora

            ' Same year-to-date range as the customer list handler, plus the VP business space
            ' from G_POSLOVNI_PROSTOR_VP.
            vFilter.DateFrom = New Date(Now.Year, 1, 1)
            vFilter.DateTo = DateToMaxHour(Now)

            Dim frm As New frm_IZV_PRODAJA_PERIODICNA_MJESECI(vFilter, False)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnIRA_GROUP_Click(sender As Object, e As EventArgs) Handles btnIRA_GROUP.Click
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            Dim vFilter As New DRATATO.BASE_FILTER
            vFilter.DateTo = DateToMaxHour(Now)
            ' Same device-derived location as btnRUC, but here both ends of the month-to-date
            ' range go through DateToMinHour and DateToMaxHour.
            vFilter.DateFrom = DateToMinHour(New Date(Now.Year, Now.Month, 1))
            'LOGICK FOR G_NAPLATNI_UREDJAJ_VP in this procedure
            vFilter.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_VP.ID
            vFilter.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_VP.OZNAKA
            vFilter.POSLOVNI_PROSTOR_ID = G_NAPLATNI_UREDJAJ_VP.POSLOVNI_PROSTOR_ID
            vFilter.POSLOVNI_PROSTOR = G_NAPLATNI_UREDJAJ_VP.POSLOVNI_PROSTOR
            Dim frm As New frm_IZV_IRA_GROUP(vFilter, False)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The method name does not match its button. The Handles clause is what binds it to
    ''' btnRUC_Artikli_Racuni.Click, so renaming the method changes nothing as long as Handles
    ''' stays.
    ''' </summary>
    Private Sub UltraButton1_Click(sender As Object, e As EventArgs) Handles btnRUC_Artikli_Racuni.Click
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            ' The filter is built exactly as in btnRUC_Click; only the report form opened differs.
            Dim vFilter As New DRATATO.BASE_FILTER
            vFilter.DateTo = Now
            vFilter.DateFrom = New Date(Now.Year, Now.Month, 1)
            vFilter.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_VP.ID
            vFilter.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_VP.OZNAKA
            vFilter.POSLOVNI_PROSTOR_ID = G_NAPLATNI_UREDJAJ_VP.POSLOVNI_PROSTOR_ID
            vFilter.POSLOVNI_PROSTOR = G_NAPLATNI_UREDJAJ_VP.POSLOVNI_PROSTOR
            Dim ofrmIZV As New frm_IZV_FIN_RUC_ARTICAL(vFilter, False)
            ofrmIZV.ShowDialog()
            ofrmIZV.Dispose()
            ofrmIZV = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnOtpFakt_Click(sender As Object, e As EventArgs) Handles btnOtpFakt.Click

        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            Dim vFilter As New DRATATO.BASE_FILTER
            vFilter.DateTo = Now
            ' Month-to-date range, from midnight on the first of the month to the raw current
            ' moment.
            vFilter.DateFrom = New Date(Now.Year, Now.Month, 1)
            Dim frm As New frm_IZV_REKAPITULACIJA_OTPREMLJENE_FAKT_ROBE(vFilter, False)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnArtSO_Click(sender As Object, e As EventArgs) Handles btnArtSO.Click
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            ' Empty filter; the report starts from a default BASE_FILTER.
            Dim vFilter As New DRATATO.BASE_FILTER
            Dim frm As New frm_IZV_FIN_SO_ARTIKLI_POJED(vFilter, False)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDugovanja_Click(sender As Object, e As EventArgs) Handles btnDugovanja.Click
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            Dim vFilter As New DRATATO.BASE_FILTER
            ' Same payment-type preset as the debtor list handler, with the same id-then-name
            ' order.
            vFilter.PAYMENT_TYPE_ID = GetPaymentTypeTransakcijski()
            vFilter.PAYMENT_TYPE = GetPaymentTypeNameByID(vFilter.PAYMENT_TYPE_ID)
            Dim frm As New frm_IZV_FIN_LISTA_DUGA_DOBAVLJACIMA(vFilter, False)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListBlockedCompanies_Click(sender As Object, e As EventArgs) Handles btnListBlockedCompanies.Click
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If

            ' This report receives no filter object at all, only a Boolean flag.
            Dim frm As New frm_IZV_LISTA_BLOKIRANIH_FIRMI(False)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnOtvoreniRacuni_Click(sender As Object, e As EventArgs) Handles btnOtvoreniRacuni.Click
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            Dim vFilter As New DRATATO.BASE_FILTER
            ' Payment type id is set first, then its name is looked up from that id; no dates are
            ' preset.
            vFilter.PAYMENT_TYPE_ID = GetPaymentTypeTransakcijski()
            vFilter.PAYMENT_TYPE = GetPaymentTypeNameByID(vFilter.PAYMENT_TYPE_ID)
            Dim frm As New frm_IZV_FIN_OtvoreniRacuniZaduzenja(vFilter, False)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnNotFacturedOtpremnice_Click(sender As Object, e As EventArgs) Handles btnNotFacturedOtpremnice.Click
        Try
            ' This handler checks USR_CAN_ADMINISTRATE_BILLS instead of the recapitulation
            ' permission, and unlike the others it tells the user why nothing opens.
            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim Ofrm = New frm_BASE_DB_Get
            ' The action code is set before ShowDialog. After the dialog closes, isOK decides
            ' whether ResObj is read as the result or m_bw_ErrMess is shown.
            Ofrm.SetAction(6114)

            Ofrm.ShowDialog()
            If Ofrm.isOK Then

                ' CType throws InvalidCastException if ResObj holds anything other than a
                ' DataTable, and the Catch below shows it. If ResObj is Nothing, dt is Nothing and
                ' is passed on as is.
                Dim dt = CType(Ofrm.ResObj, DataTable)
                Dim frm_ITEM_GRID As New frm_ITEM_GRID(ITEM_GRID_TYPE.NOT_FACTURED_OTPREMNICE, dt, True)
                frm_ITEM_GRID.ShowDialog()
                frm_ITEM_GRID.Dispose()
                frm_ITEM_GRID = Nothing
            Else
                ' Whenever isOK is False, m_bw_ErrMess is shown as an error box and no grid opens.
                MessageBox.Show(Ofrm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' The fetch form is disposed on both branches; on success this happens only after the
            ' grid form has closed.
            Ofrm.Dispose()
            Ofrm = Nothing
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRekapitulacijaPoArtiklimaGroup_Click(sender As Object, e As EventArgs) Handles btnRekapitulacijaPoArtiklimaGroup.Click
        Try
            'info-ZABRANI ULAZ U OVAJ FORM AKO NEMA DOZVOLU
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then
                Exit Sub
            End If
            Dim vFilter As New DRATATO.BASE_FILTER
            vFilter.POSLOVNI_PROSTOR_ID = CInt(G_POSLOVNI_PROSTOR_VP.ID)
            vFilter.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_VP.v_oznaka_poslovnog_prostora
            ' Same filter as btnRekapitulacijaPoArtikliima: the VP business space and a
            ' month-to-date range with both ends wrapped. Only the report form differs.
            vFilter.DateFrom = DateToMinHour(New Date(Now.Year, Now.Month, 1))
            vFilter.DateTo = DateToMaxHour(Now)
            Dim frm As New frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_GROUP(vFilter, False, False)
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
