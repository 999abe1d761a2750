' Button handlers that each open another form as a modal dialog and dispose of it when the dialog
' closes, so each form lasts only for one click. Some handlers first check a settings flag or a
' right of the logged-in user and exit early. Others build a BASE_FILTER from the globally held
' premises and device before opening the form. Any exception is passed, as its message only, to
' Mod_Main.SHOW_EXCEPTION_MESSAGE.
Imports DRATATO

Partial Public Class frm_IZV_CHOSE_0
  Inherits System.Windows.Forms.Form

  Private Sub btnCjenikKupaca_Click(sender As Object, e As EventArgs) Handles btnCjenikKupaca.Click
    Try

      ' The two gates are checked in order, the settings flag first and then the user right; if
      ' either is False, a message is shown and nothing is opened.
      If G_Postavke_DB.FIN_HAVE_CJENICI = False Then
        MessageBox.Show("Nedostupna opcija." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Exit Sub
      End If

      If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS = False Then
        MessageBox.Show("Korisnik nema ovlasti administracije artikala." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Exit Sub
      End If


      ' The filter is left at its defaults here, unlike in the handlers below.
      Dim FILTER As New BASE_FILTER
      Dim INDEX As New frm_IZV_Cjenici(FILTER, False)
      INDEX.ShowDialog()
      ' A form shown with ShowDialog is hidden, not disposed, when it closes, so Dispose is called
      ' explicitly.
      INDEX.Dispose()

    Catch ex As Exception
        Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message )

    End Try
  End Sub
  Private Sub btnListaPologa_Click(sender As Object, e As EventArgs) Handles btnListaPologa.Click
    Try
      Dim FILTER As New BASE_FILTER
      FILTER.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_VP.ID
      FILTER.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_VP.v_oznaka_poslovnog_prostora
      FILTER.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_VP.ID
      FILTER.NAPLATNI_UREDJAJ = G_NAPLATNI_UREDJAJ_VP.OZNAKA
      ' The default window is the last seven days up to the click, so a click at 10:00 on the 15th
      ' gives 10:00 on the 8th to 10:00 on the 15th.
      FILTER.DateFrom = Now.AddDays(-7)
      FILTER.DateTo = Now

      Dim INDEX As New frm_MP_PoloziLista(FILTER, False)
      INDEX.ShowDialog()
      INDEX.Dispose()

    Catch ex As Exception
        Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message )

    End Try
  End Sub
  Private Sub btnMultyBills_Click(sender As Object, e As EventArgs) Handles btnMultyBills.Click
    Try

      Dim INDEX As New frm_FIN_AMBALAZA_MULTY_BILLS
      With INDEX
        .WindowState = FormWindowState.Maximized
        .ShowDialog()
        .Dispose()
      End With


    Catch ex As Exception
        Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message )

    End Try
  End Sub
  Private Sub btnRekapSO_Click(sender As Object, e As EventArgs) Handles btnRekapSO.Click
    Try

      ' Unlike the first handler, a user without this right gets no message; the click simply does
      ' nothing.
      If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Exit Sub

      Dim FILTER As New BASE_FILTER
      FILTER.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_VP.ID
      FILTER.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_VP.v_oznaka_poslovnog_prostora
      ' The period starts at midnight on the 1st of the current month and ends at the value
      ' DateToMaxHour returns for the current time.
      FILTER.DateFrom = New Date(Now.Year, Now.Month, 1)
      FILTER.DateTo = DateToMaxHour(Now)
      FILTER.INDEX = 1

      Dim INDEX As New frm_FIN_IZV_REKAPITULACIJA_SO(FILTER, False, "Rekapitulacija naloga")
      INDEX.ShowDialog()
      INDEX.Dispose()
    Catch ex As Exception
        Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message )

    End Try
  End Sub

  Private Sub btnArtiklRacuniUlazni_Click(sender As Object, e As EventArgs) Handles btnArtiklRacuniUlazni.Click
    Try
      If G_Korisnik_Logged.CanViewRecapitulationReports = False Then Exit Sub

      Dim INDEX As New frm_IZV_FIN_ULAZNI_RACUNI_ARTIKLI_POJED()
      INDEX.ShowDialog()
      INDEX.Dispose()
    Catch ex As Exception
        Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message )

    End Try
  End Sub

End Class
