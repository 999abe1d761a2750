' Back-office report and module launchers for the main form. Most handlers first check the module
' licence in G_LicenceStruct and the logged user's rights in G_Korisnik_Logged. They then build a
' BASE_FILTER, by default from the first day of the current month to now, open the target form
' modally and dispose it when it closes. The revenue and grouped-warehouse recaps work
' differently: they store the period and options in form-level fields (_DAY_START, _DAY_END,
' _OPTION_CHOSED, M_SKIP_BILL_NC, M_GROUP_BY_GROUP), start a new bwMulty worker and then show a
' progress dialog. Every handler sends exceptions to Mod_Main.SHOW_EXCEPTION_MESSAGE.
Imports DRATATO
Imports DRATATO.ModLicence
Imports DRATATO.Mod_Main
Imports ELTAREN.mod_Global_FIN
Imports ELTAREN.mod_Functions
Imports ELTAREN.DAL_DB_Knjizenja
Imports DRATATO.Structures
Imports DRATATO.mod_Global
Imports Infragistics.Win
Imports System.ComponentModel

Partial Public Class frm_BACK_OFFICE
    Inherits System.Windows.Forms.Form


#Region "   PRIVATE ATTRIBUTES "
#Region "   GLOBAL ATTRIBUTES - DAY"

#End Region


#End Region

#Region "   STRUCT SHARED"
    ''' <summary>
    ''' The Serializable attribute lets .NET serializers persist this structure; fields declared
    ''' with Dim inside a Structure are Public.
    ''' </summary>
    <Serializable()> _
    Public Structure StructLoginInfo
        Dim user_name As String
        Dim Password As String

    End Structure
#End Region

    ''' <summary>
    ''' Parameterless delegate types for callback signatures; nothing in this class invokes them.
    ''' </summary>
    Public Delegate Sub DesktopAlertLinkClickedEventHandler()
    Public Delegate Sub SetActivateForm()


#Region "  OTHER CONSTRUCTORS - METHODS "


    '--DAY END 

#End Region


    ''' <summary>
    ''' Opens the cash-register report after a licence check and then a rights check, each of which
    ''' shows a message and stops.
    ''' </summary>
    Private Sub btnBlagajna_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBlagajna.Click
        Try
            If Not G_LicenceStruct.IS_Blagajna_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Any one of the three flags is enough; Or here evaluates every operand, which is
            ' harmless for plain boolean properties.
            If Not (G_Korisnik_Logged.USR_CAN_VIEW_ALL_BILLS Or G_Korisnik_Logged.USR_CAN_VIEW_CURRENT_DAY_BILLS Or G_Korisnik_Logged.IsAdmin) Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim filter As New BASE_FILTER
            Dim dalBlagajne As New ELTAREN.DAL_DB_BLAGAJNA(G_ConString)
            Dim B_TBL As DataTable = dalBlagajne.BLAGAJNE_GetAll

            ' A register is preselected only when exactly one exists; with zero or several rows
            ' the filter's register stays unset for the report form to handle.
            If B_TBL.Rows.Count = 1 Then
                filter.BLAGAJNA_ID = mod_Global.GetValue(B_TBL.Rows(0), "BLG_ID")
                filter.BLAGAJNA = mod_Global.GetStringValue(B_TBL.Rows(0), "BLG_NAME")
            End If

            ' On 17 March at 14:30 this gives DateFrom = 1 March 00:00 and DateTo = 17 March
            ' 14:30.
            filter.DateFrom = New Date(Now.Year, Now.Month, 1)
            filter.DateTo = Now

            Dim frm As New ELTAREN.frm_BLG_BlagajnickiIzvjestaj(filter, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Revenue recapitulation across application databases, computed on the background worker while
    ''' a modal progress dialog is shown.
    ''' </summary>
    Private Sub btnUtrsciIzvjestaj_DB_REGISTERED_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUtrsciIzvjestaj_DB_REGISTERED.Click
        Try
            '---odabir perioda!
            Dim FRMDate As New frm_HELP_DateInterval_ENTER("Unesite period za koji želite kreirati izvještaj", New Date(Now.Year, Now.Month, 1), Now)

            If FRMDate.ShowDialog = Windows.Forms.DialogResult.OK Then
                If mod_Global.G_APP_BAZE Is Nothing Then
                    Dim Frm_ As New frm_BASE_DB_Get
                    Frm_.SetAction(330, Nothing)
                    Frm_.ShowDialog()
                End If


                '---validation od datuma do datuma
                _DAY_START = Mod_Main.DateToMinHour(FRMDate.CHOSED_FROM)
                ' The chosen period goes into form-level fields rather than locals, so it remains
                ' available after this handler returns.
                _DAY_END = Mod_Main.DateToMaxHour(FRMDate.CHOSED_TO)
                ' Option 2 selects the revenue recap; the grouped warehouse recap uses 3 through
                ' the same fields and worker.
                _OPTION_CHOSED = 2

                ' A new worker is created on every run and replaces the previous bwMulty
                ' reference. Cancellation and progress reporting are enabled so the progress
                ' dialog can drive them.
                bwMulty = New BackgroundWorker
                bwMulty.WorkerSupportsCancellation = True
                bwMulty.WorkerReportsProgress = True
                ' The worker is started before the progress dialog, because ShowDialog blocks this
                ' handler until the dialog closes.
                bwMulty.RunWorkerAsync()

                _FRM_PROGRESS = New frm_HELP_PROGRES("", "Kreiranje rekapitulacije utržaka za period od " & Mod_Main.DateToString(_DAY_START, False) & " " & "do " & Mod_Main.DateToString(_DAY_END, False) & "!", 0, G_APP_BAZE.Rows.Count, True)
                ' CancelAsync only sets CancellationPending; the worker stops only if its work
                ' checks that flag.
                If _FRM_PROGRESS.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                    bwMulty.CancelAsync()
                End If
            End If

            FRMDate.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Inventory-book report: the warehouse comes from the form's m_SKL_NAZIV and m_SKL_ID, and the
    ''' year is the current one.
    ''' </summary>
    Private Sub btnKnjigaPopisaGroupDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKnjigaPopisaGroupDoc.Click
        Try
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If Not (G_Korisnik_Logged.USR_CAN_VIEW_WAREHOUSE_MODUL Or G_Korisnik_Logged.IsAdmin) Then
                MessageBox.Show("Korisnik nema ovlasti za odabranu opciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim filter As New BASE_FILTER
            filter.SKLADISTE = m_SKL_NAZIV
            filter.SKLADISTE_ID = m_SKL_ID
            filter.YEAR = Now.Year

            Dim frm As New ELTAREN.frm_MP_KNJIGA_POPISA_GROUP(filter, False)
            frm.ShowDialog()
            frm.Dispose()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' HZZO bills: frm_BASE_DB_Get runs action 733 with an empty filter and reports success through
    ''' isOK.
    ''' </summary>
    Private Sub btnBILLS_HZZO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBILLS_HZZO.Click
        Try
            Dim frm_Progress_0 As New ELTAREN.frm_BASE_DB_Get
            frm_Progress_0.SetAction(733, New BASE_FILTER)
            frm_Progress_0.ShowDialog()

            If frm_Progress_0.isOK Then
                ' On success ResObj is cast to DataTable and shown in grid 31. The cast throws if
                ' ResObj holds another type, and the Catch then reports it.
                Dim frm As New DRATATO.frm_ITEM_GRID(31, CType(frm_Progress_0.ResObj, DataTable), True, False, Nothing, False, False, False, False)
                frm.ShowDialog()

                frm.Dispose()
            Else
                ' On failure the error text comes from the fetch form's m_bw_ErrMess instead of an
                ' exception.
                MessageBox.Show(frm_Progress_0.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frm_Progress_0.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRekapArtikala_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRekapArtikala.Click
        Try
            ' A user without recap rights is turned away silently, with no message, unlike the
            ' licence check that follows.
            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub

            Dim filter As New BASE_FILTER
            ' Fills the filter's warehouse with the default one before the date range is set.
            ELTAREN.mod_Functions.SetDefaultSkladisteToFilter(filter)
            filter.DateTo = Now
            filter.DateFrom = New Date(Now.Year, Now.Month, 1)
            Dim frm As New ELTAREN.frm_RM_IZV_RekapZaliha(filter, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Toolbar clicks are matched by tool key; keys not listed here fall through and do nothing.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Try

            If e.Tool.Key = "MONRI_POSTAVKE" Then
                Dim frm As New ELTAREN.frm_Admin_MONRI
                ' The settings are loaded into the form before it is shown.
                frm.LoadData()
                frm.ShowDialog()
                frm.Dispose()
            ElseIf e.Tool.Key = "MONRI_TRANSAKCIJE" Then
                Dim Filter As New BASE_FILTER
                ' Both bounds are Now, so the transaction list opens on the current moment rather
                ' than a month-long range.
                Filter.DateFrom = Now
                Filter.DateTo = Now
                Dim frm As New ELTAREN.frm_IZV_MONRI_Transactions(Filter, False)
                frm.ShowDialog()
                frm.Dispose()
            ElseIf e.Tool.Key = "ART_LIST" Then
                Dim frm As New ELTAREN.frm_FIN_ArticleList(7, False, False, -1, False, False, False, 3, False, "", True, "", False, 2, False)
                frm.ShowDialog()
                frm.Dispose()
            ElseIf e.Tool.Key = "ART_CJENIK" Then
                Dim frm As New ELTAREN.frm_IZV_ARTIKLI(New DRATATO.BASE_FILTER, False, False)
                frm.ShowDialog()
                frm.Dispose()
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Grouped warehouse-document recap. It asks for a period and two Yes/No options, stores them
    ''' as 1/0 flags, then runs bwMulty with option 3 under a progress dialog.
    ''' </summary>
    Private Sub btnGroupSkladRekapitulacija_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGroupSkladRekapitulacija.Click
        Try
            '---odabir perioda!
            Dim FRMDate As New frm_HELP_DateInterval_ENTER("Unesite period za koji želite kreirati izvještaj", New Date(Now.Year, Now.Month, 1), Now)

            If FRMDate.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Per the prompt, Yes trades the purchase price on bills for report speed and sets
                ' M_SKIP_BILL_NC = 1.
                If MessageBox.Show("želite prikaz računa bez nabavne cijene (zbog brzine izvještaja)?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Me.M_SKIP_BILL_NC = 1
                Else
                    Me.M_SKIP_BILL_NC = 0
                End If

                If mod_Global.G_APP_BAZE Is Nothing Then
                    Dim Frm_ As New frm_BASE_DB_Get
                    Frm_.SetAction(330, Nothing)
                    Frm_.ShowDialog()
                End If

                '---validation od datuma do datuma
                _DAY_START = Mod_Main.DateToMinHour(FRMDate.CHOSED_FROM)
                _DAY_END = Mod_Main.DateToMaxHour(FRMDate.CHOSED_TO)

                ' Yes asks for the report grouped by article group and sets M_GROUP_BY_GROUP = 1.
                If MessageBox.Show("Želite izvještaj po grupama artikala?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Me.M_GROUP_BY_GROUP = 1
                Else
                    Me.M_GROUP_BY_GROUP = 0
                End If

                _OPTION_CHOSED = 3

                bwMulty = New BackgroundWorker
                bwMulty.WorkerSupportsCancellation = True
                bwMulty.WorkerReportsProgress = True
                bwMulty.RunWorkerAsync()

                _FRM_PROGRESS = New frm_HELP_PROGRES("", "Kreiranje rekapitulacije skladišnih dokumenata za period od " & Mod_Main.DateToString(_DAY_START, False) & " " & "do " & Mod_Main.DateToString(_DAY_END, False) & "!", 0, G_APP_BAZE.Rows.Count, True)
                If _FRM_PROGRESS.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                    bwMulty.CancelAsync()
                End If
            End If

            FRMDate.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Inbound/outbound warehouse recap. It exits silently without recap rights and shows a message
    ''' when the warehouse module is unlicensed.
    ''' </summary>
    Private Sub btnSkladRekapitulacija_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkladRekapitulacija.Click
        Try
            If Not G_Korisnik_Logged.CanViewRecapitulationReports Then Exit Sub
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Warehouse settings are loaded on demand when the global holder is still Nothing.
            If mod_Global_FIN.G_RM_POSTAVKE Is Nothing Then Load_Postavke_RM()

            Dim filter As New BASE_FILTER
            filter.DateTo = Now
            filter.DateFrom = New Date(Now.Year, Now.Month, 1)

            ELTAREN.mod_Functions.SetDefaultSkladisteToFilter(filter)

            Dim frm As New ELTAREN.frm_RM_IZV_RekapUlazaIzlaza(filter, False, 3)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Delivery-note article search, opened maximized; a user without warehouse administration
    ''' rights gets no message.
    ''' </summary>
    Private Sub btnPrm_Otp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrm_Otp.Click
        Try
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE Then Exit Sub

            Dim wiz As New ELTAREN.frm_RM_OtpremniceArtikliSearch(False)
            wiz.WindowState = FormWindowState.Maximized
            wiz.ShowDialog()
            wiz.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Price-change report: only the licence is checked here, with no user-rights check. The
    ''' warehouse comes from the form's m_SKL fields.
    ''' </summary>
    Private Sub btnDnevnaPromjenaCijena_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDnevnaPromjenaCijena.Click
        Try
            If Not G_LicenceStruct.IS_Robno_Registered Then
                MessageBox.Show("Nelicencirani robni modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim filter As New BASE_FILTER
            filter.SKLADISTE = m_SKL_NAZIV
            filter.SKLADISTE_ID = m_SKL_ID
            filter.DateFrom = New Date(Now.Year, Now.Month, 1)
            filter.DateTo = Now
            Dim frm As New ELTAREN.frm_MP_IZV_PromjeneCijena(filter, False, False)
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Travel-order module, opened maximized after a rights check that explains the refusal.
    ''' </summary>
    Private Sub btnPutniNalozi_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPutniNalozi.Click
        Try
            If Not G_Korisnik_Logged.USR_CAN_ADMINISTRATE_PUTNI_NALOG Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim frm As New ELTAREN.frm_Main_PutniNalozi()
            frm.WindowState = FormWindowState.Maximized
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
