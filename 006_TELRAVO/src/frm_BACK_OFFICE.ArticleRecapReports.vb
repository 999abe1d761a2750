' Each button on the back-office form opens one report window modally, and every report handler
' follows the same sequence. It checks a module licence flag on G_LicenceStruct and/or a right on
' G_Korisnik_Logged, then builds a fresh BASE_FILTER, opens the report form with it, calls
' ShowDialog and disposes the form afterwards. The filter is prefilled from the form's shared
' m_SKL_*, m_NU_* and m_PP_* fields (warehouse, payment device and business-premises values) and
' given a default date range, usually today or the first of the month up to now. Exceptions in any
' handler are caught locally and shown through SHOW_EXCEPTION_MESSAGE, so a failing report never
' closes this form.
Imports DRATATO
Imports ELTAREN
Imports ELTAREN.mod_Functions
Imports ELTAREN.mod_Global_FIN
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main


Partial Public Class frm_BACK_OFFICE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the article recapitulation for the current warehouse. The licence check runs before
    ''' the rights check, so an unlicensed install shows the licence message even to a user without
    ''' report rights.
    ''' </summary>
    Private Sub btnRekapitulacijaPoArtiklima_Click(sender As System.Object, e As System.EventArgs) Handles btnRekapitulacijaPoArtiklima.Click

        Try
            ' Stops with an information box when the IS_Robno_Registered flag is False, so no
            ' filter or report form is created.
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            ' Returns without any message when the logged user lacks the recap-report right; only
            ' the licence check above tells the user why nothing opened.
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return

            Dim FILTER_DATA As New BASE_FILTER

            FILTER_DATA.SKLADISTE = m_SKL_NAZIV
            FILTER_DATA.SKLADISTE_ID = m_SKL_ID
            ' DateFrom and DateTo both take the full current time, time of day included. Clicked
            ' at 14:30, both ends are 14:30. The PP variant below instead passes Now through
            ' DateToMinHour and DateToMaxHour.
            FILTER_DATA.DateFrom = Now
            FILTER_DATA.DateTo = Now


            Dim FRM As Form = New frm_MP_REKAPITULACIJA_PRODAJE_ARTIKLI_SKLADISTE(FILTER_DATA, False)
            FRM.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so the handler releases
            ' it explicitly once the modal loop returns.
            FRM.Dispose()

        Catch ex As Exception
            ' Only the exception message is shown. If ShowDialog throws, the Dispose call after it
            ' is skipped because it sits inside the same Try.
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the same kind of recapitulation, scoped to the current payment device and business
    ''' premises rather than a warehouse. It checks only the user right, with no licence gate.
    ''' </summary>
    Private Sub btnRekapitulacijaPoArtiklimaPP_Click(sender As System.Object, e As System.EventArgs) Handles btnRekapitulacijaPoArtiklimaPP.Click

        Try
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return

            Dim FILTER_DATA As New BASE_FILTER

            FILTER_DATA.NAPLATNI_UREDJAJ_ID = m_NU_ID
            FILTER_DATA.NAPLATNI_UREDJAJ = m_NU_NAZIV
            FILTER_DATA.POSLOVNI_PROSTOR = m_PP_OZNAKA
            FILTER_DATA.POSLOVNI_PROSTOR_ID = m_PP_ID
            ' Now is passed through DateToMinHour and DateToMaxHour before being stored, rather
            ' than used raw as in the warehouse handler above.
            FILTER_DATA.DateFrom = Mod_Main.DateToMinHour(Now)
            FILTER_DATA.DateTo = Mod_Main.DateToMaxHour(Now)

            Dim FRM As Form = New frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_PP(FILTER_DATA, False, False)
            FRM.ShowDialog()
            FRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try

    End Sub


    ''' <summary>
    ''' Opens the recapitulation grouped by article group. The filter is scoped to device and
    ''' premises, and both dates are the raw current time, as in the first handler.
    ''' </summary>
    Private Sub btnRekapitulacijaPoGrupamaArtikala_Click(sender As System.Object, e As System.EventArgs) Handles btnRekapitulacijaPoGrupamaArtikala.Click
        Try
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return


            Dim FILTER_DATA As New BASE_FILTER

            FILTER_DATA.NAPLATNI_UREDJAJ_ID = m_NU_ID
            FILTER_DATA.NAPLATNI_UREDJAJ = m_NU_NAZIV
            FILTER_DATA.POSLOVNI_PROSTOR = m_PP_OZNAKA
            FILTER_DATA.POSLOVNI_PROSTOR_ID = m_PP_ID
            FILTER_DATA.DateFrom = Now
            FILTER_DATA.DateTo = Now


            Dim FRM As Form = New ELTAREN.frm_IZV_REKAPITULACIJA_PRODAJE_PO_GRUPAMA_ARTIKALA(FILTER_DATA, False)
            FRM.ShowDialog()
            FRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' No location or dates are put into the filter; INDEX is the only value set before the
    ''' advances report opens.
    ''' </summary>
    Private Sub btnRekapAvansa_Click(sender As System.Object, e As System.EventArgs) Handles btnRekapAvansa.Click
        Try
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return

            Dim FILTER_DATA As New BASE_FILTER
            FILTER_DATA.INDEX = 1         'filter za prefil svih racuna sa avansima
            Dim FRM As Form = New frm_IZV_REKAPITULACIJA_AVANSA(FILTER_DATA, False)
            FRM.ShowDialog()
            FRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Opens the daily cash-report recapitulation. This is the only handler that fills warehouse,
    ''' device and premises fields together.
    ''' </summary>
    Private Sub btnRekapUtrzak_Click(sender As System.Object, e As System.EventArgs) Handles btnRekapUtrzak.Click
        Try
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return

            Dim FILTER_DATA As New BASE_FILTER
            FILTER_DATA.NAPLATNI_UREDJAJ_ID = m_NU_ID
            FILTER_DATA.NAPLATNI_UREDJAJ = m_NU_NAZIV
            FILTER_DATA.POSLOVNI_PROSTOR = m_PP_OZNAKA
            FILTER_DATA.POSLOVNI_PROSTOR_ID = m_PP_ID
            FILTER_DATA.SKLADISTE = m_SKL_NAZIV
            FILTER_DATA.SKLADISTE_ID = m_SKL_ID
            ' The range starts at midnight on the first of the current month and ends at the
            ' current time. Called on the 17th at 14:30, it runs from the 1st at 00:00 to the 17th
            ' at 14:30.
            FILTER_DATA.DateFrom = New Date(Now.Year, Now.Month, 1)
            FILTER_DATA.DateTo = Now

            Dim FRM As Form = New frm_FIN_DNEVNI_BLAG_IZVJESTAJ_REKAPITULACIJA(FILTER_DATA, False)
            FRM.ShowDialog()
            FRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Opens the discount recapitulation for the current device and premises, over the
    ''' month-to-date range, with INDEX set to 1.
    ''' </summary>
    Private Sub UltraButton2_Click_2(sender As System.Object, e As System.EventArgs) Handles UltraButton2.Click
        Try
            ' This handler is gated on IS_Maloprodaja_Registered rather than IS_Robno_Registered.
            If G_LicenceStruct.IS_Maloprodaja_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return


            Dim FILTER_DATA As New BASE_FILTER

            FILTER_DATA.DateTo = Now
            FILTER_DATA.NAPLATNI_UREDJAJ_ID = m_NU_ID
            FILTER_DATA.NAPLATNI_UREDJAJ = m_NU_NAZIV
            FILTER_DATA.POSLOVNI_PROSTOR = m_PP_OZNAKA
            FILTER_DATA.POSLOVNI_PROSTOR_ID = m_PP_ID
            FILTER_DATA.DateFrom = New Date(Now.Year, Now.Month, 1)
            FILTER_DATA.INDEX = 1

            Dim FRM As Form = New frm_IZV_MP_RekapPopusta(FILTER_DATA, False)
            FRM.ShowDialog()
            FRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the article report of form frm_IZV_FIN_RUC_ARTICAL for the current device and premises
    ''' over the month to date. The filter is the same as the discount report's except that INDEX is
    ''' left unset.
    ''' </summary>
    Private Sub btbRUC_Click(sender As System.Object, e As System.EventArgs) Handles btbRUC.Click
        Try
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return

            Dim FILTER_DATA As New BASE_FILTER
            FILTER_DATA.DateTo = Now
            FILTER_DATA.NAPLATNI_UREDJAJ_ID = m_NU_ID
            FILTER_DATA.NAPLATNI_UREDJAJ = m_NU_NAZIV
            FILTER_DATA.POSLOVNI_PROSTOR = m_PP_OZNAKA
            FILTER_DATA.POSLOVNI_PROSTOR_ID = m_PP_ID
            FILTER_DATA.DateFrom = New Date(Now.Year, Now.Month, 1)

            Dim FRM As Form = New frm_IZV_FIN_RUC_ARTICAL(FILTER_DATA, False)
            FRM.ShowDialog()
            FRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Checks only the user right and passes a new, empty BASE_FILTER, so no location or date is
    ''' prefilled.
    ''' </summary>
    Private Sub btnArtiklRacuni_Click(sender As System.Object, e As System.EventArgs) Handles btnArtiklRacuni.Click
        Try

            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return

            Dim FRM As Form = New frm_IZV_FIN_BILL_ARTIKLI_POJEDINACNI(New BASE_FILTER, False)
            FRM.ShowDialog()

            FRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the warehouse-document recapitulation by article for the current warehouse over the
    ''' month to date.
    ''' </summary>
    Private Sub btnRekSklArt_Click(sender As System.Object, e As System.EventArgs) Handles btnRekSklArt.Click
        Try
            ' Here the rights check comes first, so a user without the right gets no licence
            ' message even when the module is unlicensed.
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            ' Load_Postavke_RM is called only while G_RM_POSTAVKE is Nothing, so the call is
            ' skipped once that global has been set.
            If G_RM_POSTAVKE Is Nothing Then
                Load_Postavke_RM()
            End If

            Dim obj As New BASE_FILTER

            obj.SKLADISTE = m_SKL_NAZIV
            obj.SKLADISTE_ID = m_SKL_ID
            obj.DateTo = Now
            obj.DateFrom = New Date(Now.Year, Now.Month, 1)

            ' The extra constructor arguments 3 and False are passed as literals; the same pair is
            ' used for the issue-note recapitulation below.
            Dim FRM As Form = New frm_RM_IZV_RekapSklDocPoArtiklima(obj, False, 3, False)
            FRM.ShowDialog()
            FRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the normative book with an empty filter after the licence and rights checks.
    ''' </summary>
    Private Sub btnKnjigaNormativa_Click(sender As System.Object, e As System.EventArgs) Handles btnKnjigaNormativa.Click
        Try
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return

            Dim filter As New BASE_FILTER

            Dim FRM As Form = New frm_IZV_NORMATIVS(filter, False)
            FRM.ShowDialog()
            FRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same checks and settings-load order as btnRekSklArt_Click, but the filter
    ''' carries only the month-to-date range and no warehouse.
    ''' </summary>
    Private Sub btnRekapMT_Click(sender As System.Object, e As System.EventArgs) Handles btnRekapMT.Click
        Try

            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            If G_RM_POSTAVKE Is Nothing Then
                Load_Postavke_RM()
            End If

            Dim obj As New BASE_FILTER
            obj.DateTo = Now
            obj.DateFrom = New Date(Now.Year, Now.Month, 1)

            Dim FRM As Form = New frm_RM_IZV_RekapIzdatnica(obj, False, 3, False)
            FRM.ShowDialog()
            FRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only where it is attached to an event explicitly. It opens
    ''' the article report with an empty filter.
    ''' </summary>
    Private Sub btnArtikliCjenik_Click(sender As System.Object, e As System.EventArgs)
        Try
            Dim FRM As Form = New frm_IZV_ARTIKLI(New BASE_FILTER, False, False)
            FRM.ShowDialog()
            FRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the global panel and form background colours and fills the premises, warehouse and
    ''' database labels through SET_GUI_LABEL_VALUE when the form loads.
    ''' </summary>
    Private Sub frm_BACK_OFFICE_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Panel_Toolba_Fill_Panel.Appearance.BackColor = Var_Color_PanelBackground
            Me.BackColor = Var_Color_FormBackground

            SET_GUI_LABEL_VALUE(lblPoslovniProstor, True)
            SET_GUI_LABEL_VALUE(lblSkladiste, True)
            SET_GUI_LABEL_VALUE(lblBaza, True)


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Gated on IS_Servis_Registered with a generic licence message. No user-rights check follows,
    ''' and the filter carries only INDEX = 1 plus a title string passed to the constructor.
    ''' </summary>
    Private Sub btnArtikliNalozi_Click(sender As System.Object, e As System.EventArgs) Handles btnArtikliNalozi.Click
        Try
            If G_LicenceStruct.IS_Servis_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            Dim FILTER_DATA As New BASE_FILTER
            FILTER_DATA.INDEX = 1

            Dim FRM As Form = New frm_SER_IZV_ARTIKLI_PO_NALOZIMA(FILTER_DATA, False, "Artikli u radnim nalozima")
            FRM.ShowDialog()
            FRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub


    ''' <summary>
    ''' Requires both the IS_Servis_Registered licence and the recap right, then opens the
    ''' group-by-employee report for the current device and premises.
    ''' </summary>
    Private Sub btnRekapGrupArtByDjelatnik_Click_Click(sender As System.Object, e As System.EventArgs) Handles btnRekapGrupArtByDjelatnik_Click.Click

        Try
            If G_LicenceStruct.IS_Servis_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return

            Dim FILTER_DATA As New BASE_FILTER

            FILTER_DATA.NAPLATNI_UREDJAJ_ID = m_NU_ID
            FILTER_DATA.NAPLATNI_UREDJAJ = m_NU_NAZIV
            FILTER_DATA.POSLOVNI_PROSTOR = m_PP_OZNAKA
            FILTER_DATA.POSLOVNI_PROSTOR_ID = m_PP_ID
            ' The first of the month is already at midnight, and it is still passed through
            ' DateToMinHour. DateTo passes Now through DateToMaxHour, unlike the raw Now used in
            ' several other handlers.
            FILTER_DATA.DateFrom = DateToMinHour(New DateTime(Now.Year, Now.Month, 1))
            FILTER_DATA.DateTo = DateToMaxHour(Now)

            Dim FRM As Form = New ELTAREN.frm_IZV_FRIZ_GRUPE_PO_DJELATNICIMA(FILTER_DATA, False)
            FRM.ShowDialog()
            FRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Same licence and rights checks as the handler above, but the range uses the raw
    ''' first-of-month and Now values, and INDEX is set to 2 instead of 1.
    ''' </summary>
    Private Sub btnRekapArtikala_Click(sender As System.Object, e As System.EventArgs) Handles btnRekapArtikala_RN.Click
        Try
            If G_LicenceStruct.IS_Servis_Registered = False Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return

            Dim FILTER_DATA As New BASE_FILTER

            FILTER_DATA.NAPLATNI_UREDJAJ_ID = m_NU_ID
            FILTER_DATA.NAPLATNI_UREDJAJ = m_NU_NAZIV
            FILTER_DATA.POSLOVNI_PROSTOR = m_PP_OZNAKA
            FILTER_DATA.POSLOVNI_PROSTOR_ID = m_PP_ID
            FILTER_DATA.DateFrom = New DateTime(Now.Year, Now.Month, 1)
            FILTER_DATA.DateTo = Now
            FILTER_DATA.INDEX = 2

            Dim FRM As Form = New ELTAREN.frm_IZV_FRIZ_RADNJE(FILTER_DATA, False)
            FRM.ShowDialog()
            FRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form directly without a Try block.
    ''' </summary>
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to btnRekap_norm_racuni. It opens the repro-material
    ''' recapitulation by bill normatives for the current premises only, with no payment device set.
    ''' </summary>
    Private Sub UltraButton1_Click(sender As System.Object, e As System.EventArgs) Handles btnRekap_norm_racuni.Click

        Try
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return
            Dim FILTER_DATA As New BASE_FILTER

            FILTER_DATA.POSLOVNI_PROSTOR = m_PP_OZNAKA
            FILTER_DATA.POSLOVNI_PROSTOR_ID = m_PP_ID
            ' The range runs from the start of the first of the month, through DateToMinHour, to
            ' Now passed through DateToMaxHour.
            FILTER_DATA.DateFrom = DateToMinHour(New DateTime(Now.Year, Now.Month, 1))
            FILTER_DATA.DateTo = DateToMaxHour(Now)

            Dim FRM As Form = New ELTAREN.frm_IZV_REKAPITULACIJA_REPROMATERIJALA_PO_NORMATIVIMA_RACUNA(FILTER_DATA, False, False)
            FRM.ShowDialog()
            FRM.Dispose()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks only the user right and scopes the grouped article recapitulation to the current
    ''' premises over the month to date.
    ''' </summary>
    Private Sub btnRekapitulacijaPoArtiklimaGroup_Click(sender As System.Object, e As System.EventArgs) Handles btnRekapitulacijaPoArtiklimaGroup.Click
        Try
            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return

            Dim FILTER_DATA As New BASE_FILTER

            FILTER_DATA.POSLOVNI_PROSTOR_ID = m_PP_ID
            FILTER_DATA.POSLOVNI_PROSTOR = m_PP_OZNAKA
            FILTER_DATA.DateFrom = DateToMinHour(New DateTime(Now.Year, Now.Month, 1))
            FILTER_DATA.DateTo = DateToMaxHour(Now)


            Dim FRM As Form = New frm_IZV_REKAPITULACIJA_PRODAJE_ARTIKLI_GROUP(FILTER_DATA, False, False)
            FRM.ShowDialog()
            FRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Like the bill-normatives handler, but for delivery notes. The filter carries only the
    ''' month-to-date range, with no premises.
    ''' </summary>
    Private Sub btnRekap_norm_otpremnice_Click(sender As System.Object, e As System.EventArgs) Handles btnRekap_norm_otpremnice.Click

        Try
            If G_LicenceStruct.IS_Robno_Registered = False Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Return
            Dim FILTER_DATA As New BASE_FILTER

            FILTER_DATA.DateFrom = DateToMinHour(New DateTime(Now.Year, Now.Month, 1))
            FILTER_DATA.DateTo = DateToMaxHour(Now)

            Dim FRM As Form = New frm_IZV_REKAPITULACIJA_REPROMATERIJALA_PO_NORMATIVIMA_OTPREMNICA(FILTER_DATA, False, False)
            FRM.ShowDialog()
            FRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the maintenance form. Unlike the report handlers, it uses IsAdmin and
    ''' USR_CAN_VIEW_REKAP_REPORTS instead of CanViewRecapitulationReports.
    ''' </summary>
    Private Sub btnOdrzavanje_Click(sender As System.Object, e As System.EventArgs) Handles btnOdrzavanje.Click

        Try

            ' Access is refused only when both flags are False, so either one alone grants entry.
            ' And does not short-circuit, so both properties are read every time.
            If G_Korisnik_Logged.IsAdmin = False And G_Korisnik_Logged.USR_CAN_VIEW_REKAP_REPORTS = False Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            ' The maintenance form takes no filter and is created with its parameterless
            ' constructor.
            Dim FRM As Form = New frm_ADMIN_ODRZAVANJE()

            FRM.ShowDialog()
            FRM.Dispose()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

End Class
