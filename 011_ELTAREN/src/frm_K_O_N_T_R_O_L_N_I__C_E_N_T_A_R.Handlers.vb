' Three button handlers first check a licence, a setting or a user right, then open a modal form
' and dispose it after it closes. The tips handler fetches its data through frm_BASE_DB_Get, shows
' the result grid only when isOK is True, and otherwise shows m_bw_ErrMess. The toolbar handler
' picks its action by tool key, and two keys call other handlers of this class directly. Every
' handler catches exceptions and passes the message to SHOW_EXCEPTION_MESSAGE.
Imports DRATATO

''' <summary>
''' Buttons and menu tools of the POS control centre that had no handler: tips (napojnice), the book of inventory
''' grouped by document, articles of incoming bills, and the tools of the ALATI / FISKALIZACIJA menus.
''' </summary>
Partial Public Class frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R

    ''' <summary>Tips (napojnice) of this business premises since yesterday.</summary>
    Private Sub UltraButton1_Click(sender As Object, e As EventArgs) Handles UltraButton1.Click
        Try
            ' This option is switched on by a database setting (G_Postavke_DB), not by the local
            ' settings that gate the bank options.
            If G_Postavke_DB.FIN_HAVE_NAPOJNICE = False Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim b As New BASE_FILTER
            b.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
            b.POSLOVNI_PROSTOR = G_POSLOVNI_PROSTOR_MP.v_oznaka_poslovnog_prostora
            ' Uses the same yesterday-through-today window as the deposit list.
            b.DateFrom = DateToMinHour(Now.AddDays(-1))
            b.DateTo = DateToMaxHour(Now)
            Dim frm As New frm_BASE_DB_Get()
            frm.SetAction(BW.IZV_NAPOJNICE, b)
            frm.ShowDialog()
            If frm.isOK Then
                Dim ib As New frm_ITEM_GRID(0, frm.ResObj, True)
                ib.ShowDialog()
                ib.Dispose()
            Else
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frm.Dispose()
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
            ' OrElse skips reading ID when the warehouse object is Nothing; the other warehouse
            ' checks read ID without this guard.
            If G_MP_SKLADISTE Is Nothing OrElse G_MP_SKLADISTE.ID = 0 Then
                MessageBox.Show("Nije definirano maloprodajno skladište!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim f As New BASE_FILTER
            f.SKLADISTE = G_MP_SKLADISTE.NAZIV
            f.SKLADISTE_ID = G_MP_SKLADISTE.ID
            ' Only YEAR is set, not DateFrom or DateTo, so the book covers the current calendar
            ' year.
            f.YEAR = Now.Year
            Dim frm As New frm_MP_KNJIGA_POPISA_GROUP(f, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnArtiklRacuniUlazni_Click(sender As Object, e As EventArgs) Handles btnArtiklRacuniUlazni.Click
        Try
            ' Refuses with no message, and the form is opened without any filter.
            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub
            Dim frm As New frm_IZV_FIN_ULAZNI_RACUNI_ARTIKLI_POJED()
            frm.WindowState = FormWindowState.Maximized
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try
            ' There is no Case Else, so a key that is not listed does nothing.
            Select Case e.Tool.Key
                Case "ALATI_ETIKETE"
                    Dim frm As New frm_MP_ETIKETA
                    frm.ShowDialog()
                    frm.Dispose()
                Case "ALATI_DEKLARACIJE"
                    Dim frm As New frm_MP_DEKLARACIJA
                    frm.ShowDialog()
                    frm.Dispose()
                Case "FIS_MP"
                    ' Nothing is passed for sender and e, so the called handlers must not read
                    ' them.
                    btnSystemSetingsBase_Click(Nothing, Nothing)
                Case "FIS1_UNSIGNED"
                    ' btnUnsignedBills_Click has no Handles clause, so this menu key is the only
                    ' caller shown for it.
                    btnUnsignedBills_Click(Nothing, Nothing)
                Case "FIS2_UNSEND"
                    Dim f As New BASE_FILTER
                    ' The filter is left empty, with no premises or device set, unlike the
                    ' unsigned-bills list.
                    Dim frm As New frm_FIS2_UnsendBills(f)
                    frm.ShowDialog()
                    frm.Dispose()
                Case "FIS2_KPD"
                    KPD_Get_ITEM()
                Case "FIS2_SETTINGS"
                    ' Passes True here, while the local settings button opens the same form with
                    ' False.
                    Dim frm As New frm_ADMIN_LOCAL_FINANCE(True)
                    frm.ShowDialog()
                    frm.Dispose()
                Case "MONRI_POSTAVKE"
                    Dim frm As New frm_Admin_MONRI
                    ' LoadData runs before the dialog is shown, the same order the printer
                    ' settings form uses.
                    frm.LoadData()
                    frm.ShowDialog()
                    frm.Dispose()
                Case "MONRI_TRANSAKCIJE"
                    ' Both bounds are the same moment and are not widened to day bounds with
                    ' DateToMinHour or DateToMaxHour.
                    Dim frm As New frm_IZV_MONRI_Transactions(New BASE_FILTER With {.DateFrom = Now, .DateTo = Now}, False)
                    frm.ShowDialog()
                    frm.Dispose()
            End Select
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
