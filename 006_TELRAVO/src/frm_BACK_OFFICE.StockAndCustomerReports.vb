' Back-office click handlers that open stock, sales and customer/finance reports, and pickers that
' change which business premises, payment device and warehouse those reports use. Each report
' handler first passes its licence or permission checks, then builds a fresh BASE_FILTER from the
' form fields m_SKL_*, m_NU_* and m_PP_* plus a default date range, shows the report form modally
' and disposes it afterwards. The premises and warehouse pickers write their choice into those
' shared fields and save the ID in G_Postavke_LOCAL, so later report clicks use the new selection.
' Exceptions from any handler are caught and shown through SHOW_EXCEPTION_MESSAGE.
Imports DRATATO
Imports ELTAREN
Imports DRATATO.Mod_Main
Imports ELTAREN.mod_Global_FIN
Imports ELTAREN.mod_Global_RM
Imports ELTAREN.mod_Functions
Imports ELTAREN.mod_Global_FIS_Eracun
Imports DRATATO.mod_Global
Imports DRATATO.LDPrint
Imports DRATATO.mod_Functions

Partial Public Class frm_BACK_OFFICE
    Inherits System.Windows.Forms.Form


    Private Sub btnProdajaPoMjesecima_Click(sender As Object, e As EventArgs) Handles btnProdajaPoMjesecima.Click
        Try
            ' CanViewRecapitulationReports returns the decision. On False the handler exits
            ' without a message of its own.
            If Not G_Korisnik_Logged.CanViewRecapitulationReports() Then Exit Sub

            Dim pFilter As New BASE_FILTER
            pFilter.NAPLATNI_UREDJAJ_ID = m_NU_ID
            pFilter.NAPLATNI_UREDJAJ = m_NU_NAZIV
            pFilter.POSLOVNI_PROSTOR = m_PP_OZNAKA
            pFilter.POSLOVNI_PROSTOR_ID = m_PP_ID
            ' The range runs from 1 January of the current year to today, passed through
            ' DateToMaxHour. A click in month 7 covers months 1 through 7.
            pFilter.DateFrom = New Date(Now.Year, 1, 1)
            pFilter.DateTo = DateToMaxHour(Now)

            ' The filter carries only the payment device and premises, not the warehouse, so this
            ' report depends on m_NU_* and m_PP_* as set by the pickers.
            Dim ofrm = New frm_IZV_PRODAJA_PERIODICNA_MJESECI(pFilter, False)
            ofrm.ShowDialog()
            ofrm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDnevnikSkladista_Click(sender As Object, e As EventArgs) Handles btnDnevnikSkladista.Click
        Try
            ' The stock module licence is checked before the user's rights, so an unlicensed
            ' install shows the licence message even to an admin.
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' VB `And` evaluates both operands, and the result blocks only users who lack the
            ' warehouse right and are not admin. An admin without USR_CAN_VIEW_WAREHOUSE_MODUL
            ' gives True And False = False and continues.
            If (Not G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL) And Not G_Korisnik_Logged.IsAdmin Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            Dim cFilter As New BASE_FILTER
            cFilter.SKLADISTE = m_SKL_NAZIV
            cFilter.SKLADISTE_ID = m_SKL_ID
            ' The journal defaults to the current month: day 1 of this month up to today via
            ' DateToMaxHour.
            cFilter.DateFrom = New Date(Now.Year, Now.Month, 1)
            cFilter.DateTo = DateToMaxHour(Now)

            Dim frm_IzvDnevnSklDoc As New frm_RM_DnevnikSkladista_o(cFilter, False, 2)
            frm_IzvDnevnSklDoc.ShowDialog()
            frm_IzvDnevnSklDoc.Dispose()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnZapisnik_o_PromjeniCijena_Click(sender As Object, e As EventArgs) Handles btnZapisnik_o_PromjeniCijena.Click
        Try
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If (Not G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL) And Not G_Korisnik_Logged.IsAdmin Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim pFilter As New BASE_FILTER
            pFilter.SKLADISTE = m_SKL_NAZIV
            pFilter.SKLADISTE_ID = m_SKL_ID
            ' YEAR is set alongside the month range. DateTo is the raw Now here, not the
            ' DateToMaxHour value used by the sales and journal reports.
            pFilter.YEAR = Now.Year
            pFilter.DateFrom = New Date(Now.Year, Now.Month, 1)
            pFilter.DateTo = Now

            Dim OFRM = New frm_MP_ZPC_LISTA(pFilter, False)
            OFRM.ShowDialog()
            OFRM.Dispose()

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

            If (Not G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL) And Not G_Korisnik_Logged.IsAdmin Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Only the warehouse and year are filled. No date range is set for the inventory book.
            Dim pFilter As New BASE_FILTER
            pFilter.SKLADISTE = m_SKL_NAZIV
            pFilter.SKLADISTE_ID = m_SKL_ID
            pFilter.YEAR = Now.Year


            Dim OFRM = New frm_MP_KNJIGA_POPISA(pFilter, False)
            OFRM.ShowDialog()
            OFRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListaPoslovniProstori_Click(sender As Object, e As EventArgs) Handles btnListaPoslovniProstori.Click

        Try

            Dim frm As New frm_FIS_PoslovniProstorLista(True)

            ' Cancelling the picker leaves m_PP_ID, the label and the saved setting unchanged. The
            ' form is still disposed below.
            If frm.ShowDialog() = DialogResult.OK Then
                ' Only a positive ID is taken. An OK with ID 0 or less keeps the previous
                ' premises.
                If frm.CHOSED_ID > 0 Then
                    m_PP_ID = frm.CHOSED_ID
                    m_PP_OZNAKA = frm.CHOSED_NAME

                    lblPoslovniProstor.Text = frm.CHOSED_NAME
                    ' DisplayTitleCaptation reloads the premises record by m_PP_ID and overwrites
                    ' m_PP_OZNAKA and lblPoslovniProstor from it. The values set just above
                    ' therefore last only until that call returns.
                    DisplayTitleCaptation()
                    ' The choice is saved after the labels are refreshed, so a failing Save still
                    ' leaves the new premises active for this session.
                    G_Postavke_LOCAL.BO_PP_ID = frm.CHOSED_ID
                    G_Postavke_LOCAL.Save()
                End If
            End If
            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Sub DisplayTitleCaptation()
        Try
            ' The premises record is built from the current m_PP_ID, so callers must set that
            ' field first.
            Dim oPP As New FIS_PoslovniProstor(m_PP_ID)
            m_PP_OZNAKA = oPP.v_oznaka_poslovnog_prostora
            lblPoslovniProstor.Text = oPP.v_oznaka_poslovnog_prostora

            ' An empty premises name falls back to the company name from G_Postavke_DB, so the
            ' header label is never left with an empty premises name.
            If oPP.NAZIV_POSLOVNOG_PROSTORA = "" Then
                lbl_Maloprodaja_Name.Text = G_Postavke_DB.COMPANY.CompanyName
            Else
                lbl_Maloprodaja_Name.Text = oPP.NAZIV_POSLOVNOG_PROSTORA
            End If
            ' The catch below discards any exception, so a failed load leaves the labels and
            ' m_PP_OZNAKA as they were before the call.
            Dim CONSTRING_Split() As String = G_ConString.Split(";"c)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnListNU_Click(sender As Object, e As EventArgs)
        Try
            Dim frm As New frm_FIS_NaplatniUredjajLista(True, Nothing)
            ' Any result other than OK disposes the picker and leaves all four fields untouched.
            If Not frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                frm.Dispose()
                Exit Sub
            End If
            ' One choice sets both the payment device and its premises, keeping m_NU_* and m_PP_*
            ' consistent with each other. Unlike the premises picker, nothing is saved to
            ' G_Postavke_LOCAL here and no label is refreshed.
            m_NU_ID = frm.CHOSED_NU_ID
            m_NU_NAZIV = frm.CHOSED_OZNAKA_NU
            m_PP_ID = frm.CHOSED_PP_ID
            m_PP_OZNAKA = frm.CHOSED_OZNAKA_PP
            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListaSkladista_Click(sender As Object, e As EventArgs) Handles btnListaSkladista.Click
        Try

            Dim frm As New frm_RM_SkladisteLista(True, 3)

            ' On OK the returned ID is used as is, with no positive-ID check as in the premises
            ' picker.
            If frm.ShowDialog() = DialogResult.OK Then

                m_SKL_NAZIV = frm.CHOSED_NAME
                m_SKL_ID = frm.CHOSED_ID

                lblSkladiste.Text = m_SKL_NAZIV
                ' Saving BO_SKL_ID is what lets the chosen warehouse be used again through
                ' G_Postavke_LOCAL.
                G_Postavke_LOCAL.BO_SKL_ID = frm.CHOSED_ID
                G_Postavke_LOCAL.Save()
            End If
            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnStanjeSkladistaNoNabPrice_Click(sender As Object, e As EventArgs) Handles btnStanjeSkladistaNoNabPrice.Click
        Try
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If (Not G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL) And Not G_Korisnik_Logged.IsAdmin Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim pFilter As New BASE_FILTER
            ' DateFrom holds the stock cut-off date, today through DateToMaxHour. No DateTo is set
            ' because the report is for a single day.
            pFilter.DateFrom = DateToMaxHour(Now)
            pFilter.SKLADISTE = m_SKL_NAZIV
            pFilter.SKLADISTE_ID = m_SKL_ID

            ' The report is limited to the warehouse currently held in m_SKL_ID and m_SKL_NAZIV.
            Dim OFRM = New frm_RM_IZV_SkladisteNoNabPrice(pFilter, False, False, False, False)
            OFRM.ShowDialog()
            OFRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnStanjeSkladista_Click(sender As Object, e As EventArgs) Handles btnStanjeSkladista.Click
        Try
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If (Not G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL) And Not G_Korisnik_Logged.IsAdmin Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' G_RM_POSTAVKE is loaded lazily, only when still Nothing, before the filter is built.
            If G_RM_POSTAVKE Is Nothing Then Load_Postavke_RM()

            Dim pFilter As New BASE_FILTER
            pFilter.DateFrom = DateToMaxHour(Now)

            ' Unlike the other warehouse reports, the warehouse is filled by
            ' SetDefaultSkladisteToFilter rather than copied from m_SKL_ID and m_SKL_NAZIV.
            SetDefaultSkladisteToFilter(pFilter)

            Dim OFRM = New frm_RM_IZV_SkladisteZaDan_orig(pFilter, False)
            OFRM.ShowDialog()
            OFRM.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnIventura_Click(sender As Object, e As EventArgs) Handles btnIventura.Click
        Try
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If (Not G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL) And Not G_Korisnik_Logged.IsAdmin Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim pFilter As New BASE_FILTER
            pFilter.SKLADISTE = m_SKL_NAZIV
            pFilter.SKLADISTE_ID = m_SKL_ID
            ' Inventory administration defaults to the year so far: 1 January to the current
            ' moment.
            pFilter.DateFrom = New Date(Now.Year, 1, 1)
            pFilter.DateTo = Now

            Dim OFRM = New frm_RM_INVENTURA_Administration(pFilter, False)
            OFRM.ShowDialog()
            OFRM.Dispose()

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

            If (Not G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL) And Not G_Korisnik_Logged.IsAdmin Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim pFilter As New BASE_FILTER
            pFilter.SKLADISTE = m_SKL_NAZIV
            pFilter.SKLADISTE_ID = m_SKL_ID
            ' Only DateFrom is set, to the current moment, for the reconciliation check of the
            ' selected warehouse.
            pFilter.DateFrom = Now

            Dim ofrm = New frm_MP_NeuskladjeniArtikli(pFilter, False)
            ofrm.ShowDialog()
            ofrm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnBillClose_Click(sender As Object, e As EventArgs) Handles btnBillClose.Click

        Try
            ' This local setting is the only gate, with no user-rights check. When it is False the
            ' option reports as unavailable.
            If Not G_Postavke_LOCAL.DO_BANKA_ZATVARANJA_UI_RACUNA Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim frmFilter As New BASE_FILTER
            frmFilter.IS_PLACANJE = True
            frmFilter.PLACANJE_INDEX = 1
            ' The payment type is resolved in two steps: first the ID from
            ' GetPaymentTypeTransakcijski, then its display name looked up by that ID. Both fields
            ' must stay paired.
            frmFilter.PAYMENT_TYPE_ID = GetPaymentTypeTransakcijski()
            frmFilter.PAYMENT_TYPE = GetPaymentTypeNameByID(frmFilter.PAYMENT_TYPE_ID)
            frmFilter.NAPLATNI_UREDJAJ_ID = m_NU_ID
            frmFilter.NAPLATNI_UREDJAJ = m_NU_NAZIV
            frmFilter.POSLOVNI_PROSTOR = m_PP_OZNAKA
            ' Payment device and premises come from the current selection, so the bill list
            ' follows the pickers above.
            frmFilter.POSLOVNI_PROSTOR_ID = m_PP_ID

            Dim frm = New frm_FIN_BillList_Administration(frmFilter, False, False)
            frm.ShowDialog()
            frm.Dispose()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnZiro_Click(sender As Object, e As EventArgs) Handles btnZiro.Click
        Try
            If Not G_Postavke_LOCAL.DO_BANKA_ZATVARANJA_UI_RACUNA Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Both the local setting and USR_CAN_VIEW_ALL_BILLS must hold. Admins get no bypass
            ' here, unlike the warehouse checks.
            If Not G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim frmFilter As New BASE_FILTER
            ' KorisnikID is set to 0 while Korisnik holds the logged-in user's full name built
            ' from FIRST_NAME and LAST_NAME.
            frmFilter.KorisnikID = 0
            frmFilter.Korisnik = G_Korisnik_Logged.FIRST_NAME & " " & G_Korisnik_Logged.LAST_NAME
            frmFilter.IS_OZ = True
            frmFilter.OZ_INDEX = 0
            frmFilter.IS_UPLATA = True
            frmFilter.UPLATA_INDEX = 0

            Dim fIOS As New frm_FIN_UplateIsplate1(frmFilter, False, True)

            fIOS.ShowDialog()
            fIOS.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListaDuznika_Click(sender As Object, e As EventArgs) Handles btnListaDuznika.Click

        Try
            If Not G_Korisnik_Logged.CanViewRecapitulationReports() Then Exit Sub


            Dim pFilter As New BASE_FILTER
            ' The debtor list is filtered only by the payment type from
            ' GetPaymentTypeTransakcijski, with no date, warehouse or premises.
            pFilter.PAYMENT_TYPE_ID = GetPaymentTypeTransakcijski()
            pFilter.PAYMENT_TYPE = GetPaymentTypeNameByID(pFilter.PAYMENT_TYPE_ID)

            Dim frm = New frm_IZV_FIN_LISTA_DUZNIKA(pFilter, False)
            frm.ShowDialog()
            frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnIOS_Click(sender As Object, e As EventArgs) Handles btnIOS.Click
        Try
            If Not G_Korisnik_Logged.CanViewRecapitulationReports() Then Exit Sub

            Dim pFilter As New BASE_FILTER
            ' DateFrom is the current moment, and the same payment-type pair is set as for the
            ' debtor list.
            pFilter.DateFrom = Now

            pFilter.PAYMENT_TYPE_ID = GetPaymentTypeTransakcijski()
            pFilter.PAYMENT_TYPE = GetPaymentTypeNameByID(pFilter.PAYMENT_TYPE_ID)

            Dim OFRM As New frm_IZV_IOS(pFilter, False, False)
            OFRM.ShowDialog()
            OFRM.Dispose()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnKarticaKupca_Click(sender As Object, e As EventArgs) Handles btnKarticaKupca.Click
        Try
            If Not G_Korisnik_Logged.CanViewRecapitulationReports() Then Exit Sub

            Dim pFilter As New BASE_FILTER
            ' The customer card covers 1 January of the current year up to now, for the same
            ' payment type.
            pFilter.DateFrom = New Date(Now.Year, 1, 1)
            pFilter.DateTo = Now
            pFilter.PAYMENT_TYPE_ID = GetPaymentTypeTransakcijski()
            pFilter.PAYMENT_TYPE = GetPaymentTypeNameByID(pFilter.PAYMENT_TYPE_ID)

            Dim OFRM As New frm_IZV_KARTICA_KUPCA(pFilter, False, False)
            OFRM.ShowDialog()
            OFRM.Dispose()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnZaduzenja_Click(sender As Object, e As EventArgs) Handles btnZaduzenja.Click
        Try
            ' Access to liabilities depends only on the local FIN_HAVE_ZADUZENJA setting, with no
            ' user-rights check.
            If Not G_Postavke_LOCAL.FIN_HAVE_ZADUZENJA Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim pFilter As New BASE_FILTER
            pFilter.IS_OZ = True
            pFilter.OZ_INDEX = 0
            pFilter.IS_PLACANJE = True
            pFilter.PLACANJE_INDEX = 0

            Dim ofrm = New frm_FIN_ZaduzenjaLista(pFilter, False)
            ofrm.ShowDialog()
            ofrm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRekapSklDoc_Click(sender As Object, e As EventArgs) Handles btnRekapSklDoc.Click

        Try
            ' This report needs both the stock licence and recapitulation rights, rather than the
            ' warehouse right used by the other stock reports.
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            If Not G_Korisnik_Logged.CanViewRecapitulationReports() Then Exit Sub

            Dim cFilter As New BASE_FILTER
            ' The filter combines the warehouse with the payment device and premises, so it
            ' reflects all three selections. The range is the current month up to now.
            cFilter.SKLADISTE = m_SKL_NAZIV
            cFilter.SKLADISTE_ID = m_SKL_ID
            cFilter.DateTo = Now
            cFilter.DateFrom = New Date(Now.Year, Now.Month, 1)
            cFilter.NAPLATNI_UREDJAJ_ID = m_NU_ID
            cFilter.NAPLATNI_UREDJAJ = m_NU_NAZIV
            cFilter.POSLOVNI_PROSTOR = m_PP_OZNAKA
            cFilter.POSLOVNI_PROSTOR_ID = m_PP_ID

            Dim ofrm = New frm_RM_IZV_RekapSklDoc(cFilter, False, 3)
            ofrm.ShowDialog()
            ofrm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
