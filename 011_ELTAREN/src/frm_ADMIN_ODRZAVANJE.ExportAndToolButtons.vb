' Handles the buttons and toolbar of the maintenance admin form and ends with a data class of
' public fields. Most handlers open a tool, import or export form modally, dispose it after it
' closes, and send any exception to the shared error message routine. Several handlers first check
' the logged-in user's rights in DRATATO.mod_Global.G_Korisnik_Logged. The toolbar handler runs
' bulk updates on ARTIKLI or a group-to-companies action, and the SWING option reads bills from an
' external database and writes each one through the finance data layer on the main connection. The
' FTP text handlers only raise the shared settings-changed flag once the form has loaded.
Imports System.Net.Http
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v3
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinSchedule


Partial Public Class frm_ADMIN_ODRZAVANJE
    Inherits Form


    Private Sub btnRemote_Click(sender As Object, e As EventArgs) Handles btnRemote.Click
        Try

            ' ShowDialog blocks until the list closes, so Dispose runs only after the user is
            ' finished; the other modal handlers here follow the same order.
            Dim _frm As New DRATATO.frm_ITEM_LIST(False, DRATATO.mod_Global.ENUM_LANG_ELEMENT_PARENT._Remote, True, 600, 0, 0, False)
            _frm.ShowDialog()
            _frm.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnIOS_Click(sender As Object, e As EventArgs)
        Try
            ' Returns silently, with no message, when the user lacks recapitulation report rights.
            If DRATATO.mod_Global.G_Korisnik_Logged.CanViewRecapitulationReports = False Then Exit Sub

            Dim oFilter As New DRATATO.BASE_FILTER
            oFilter.DateFrom = Now
            ' The payment type name is looked up from the same ID, so the filter's ID and name
            ' always match.
            oFilter.PAYMENT_TYPE_ID = DRATATO.mod_Functions.GetPaymentTypeTransakcijski
            oFilter.PAYMENT_TYPE = DRATATO.mod_Functions.GetPaymentTypeNameByID(oFilter.PAYMENT_TYPE_ID)
            Dim _frm As New frm_IZV_IOS(oFilter, False, True)
            _frm.ShowDialog()
            _frm.Dispose()

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnSincDeltaOmega_Click(sender As Object, e As EventArgs) Handles btnEXPORT_DeltaOmega.Click
        Try

            Dim _frm As New frm_ADMIN_OMEGA_CONNECTOR
            _frm.ShowDialog()
            _frm.Dispose()

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnMPC_GROUP_CHANGE_Click(sender As Object, e As EventArgs) Handles btnMPC_GROUP_CHANGE.Click
        Try
            ' Access is refused only when the user has neither the article administration right
            ' nor admin status; a user with either one gets through.
            If DRATATO.mod_Global.G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS = False And DRATATO.mod_Global.G_Korisnik_Logged.IsAdmin = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim _frm As New frm_ALATI_Group_MPC_CHNGE
            _frm.ShowDialog()
            _frm.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnPantheon_Click(sender As Object, e As EventArgs) Handles btnEXPORT_Pantheon.Click
        Try

            Dim _frm As New frm_ADMIN_PANTHEON
            _frm.ShowDialog()
            _frm.Dispose()

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Private Sub txtFTP_SERVER_ValueChanged(sender As Object, e As EventArgs) Handles txtFTP_SERVER.ValueChanged
        Try
            ' The is_form_loaded guard keeps values written into the box while the form loads from
            ' marking the settings as changed.
            If is_form_loaded = True Then
                is_PostavkeChanged = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtFTP_USERNAME_ValueChanged(sender As Object, e As EventArgs) Handles txtFTP_USERNAME.ValueChanged
        Try
            If is_form_loaded = True Then
                is_PostavkeChanged = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtFTP_PASSWORD_ValueChanged(sender As Object, e As EventArgs) Handles txtFTP_PASSWORD.ValueChanged
        Try
            If is_form_loaded = True Then
                is_PostavkeChanged = True
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub btnIzmjenaKartice_Click(sender As Object, e As EventArgs) Handles btnKARD_CHANGE.Click
        Try
            ' Exits silently, with no message, like the IOS handler.
            If DRATATO.mod_Global.G_Korisnik_Logged.CanViewRecapitulationReports = False Then Exit Sub

            Dim _frm As New frm_ADMIN_KarticaVrstaPromjena
            _frm.ShowDialog()
            _frm.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDB_REINDEX_Click(sender As Object, e As EventArgs) Handles btnDB_REINDEX.Click

        Try

            Dim frm As New DRATATO.frm_BASE_DB_Get
            frm.SetAction(DRATATO.mod_Global.ENUM_DB_ACTIONS._DB_REINDEX, Nothing)
            frm.ShowDialog()
            ' isOK and m_bw_ErrMess are read after the dialog has closed, which is why the form is
            ' disposed only at the end of this block.
            If frm.isOK = True Then
                MessageBox.Show("Gotovo!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frm.Dispose()

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

    Private Sub btnSynesis_Click(sender As Object, e As EventArgs) Handles btnEXPORT_Synesis.Click
        Try

            Dim _frm As New frm_ADMIN_SYNESIS
            _frm.ShowDialog()
            _frm.Dispose()

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        Try

            ' The tool is chosen by its Key string; a key matching none of the three branches does
            ' nothing.
            If e.Tool.Key = "ASK_QUANTITY_OFF" Then
                Try
                    Using goConnectionX As New SqlClient.SqlConnection(DRATATO.mod_Global.G_ConString)
                    ' The statement has no WHERE clause, so every article row gets
                    ' ART_ASK_QUANTITY set to 0.
                    Using oComX As New SqlClient.SqlCommand(" update ARTIKLI  set ART_ASK_QUANTITY=0", goConnectionX)
                    goConnectionX.Open()
                    oComX.ExecuteNonQuery()
                    goConnectionX.Close()
                    End Using
                    End Using
                    MessageBox.Show("Uspjesno izvrseno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Catch ex As Exception
                    ' This inner catch handles database errors itself with an error icon, so they
                    ' never reach the outer catch.
                    MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            ElseIf e.Tool.Key = "ASK_QUANTITY_ON" Then
                Try
                    Using goConnectionX As New SqlClient.SqlConnection(DRATATO.mod_Global.G_ConString)
                    ' Mirror of the branch above: sets ART_ASK_QUANTITY to 1 on every article row.
                    Using oComX As New SqlClient.SqlCommand(" update ARTIKLI  set ART_ASK_QUANTITY=1", goConnectionX)
                    goConnectionX.Open()
                    oComX.ExecuteNonQuery()
                    goConnectionX.Close()
                    End Using
                    End Using
                    MessageBox.Show("Uspjesno izvrseno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            ElseIf e.Tool.Key = "ADD_GROUP_TO_BILL_COMPANIES" Then

                Dim _OFilter As New DRATATO.BASE_FILTER
                Dim _frm As New DRATATO.frm_BASE_GrupaLista(True)
                ' If the group chooser is cancelled, nothing is written and no message is shown.
                If _frm.ShowDialog = DialogResult.OK Then

                    ' The filter carries only the chosen group ID; every other filter field is
                    ' left at its default.
                    _OFilter.GROUP_ID = _frm.CHOSED_GRUPA_ID
                    Dim OdalFinance As New DAL_DB_FINANCE(DRATATO.mod_Global.G_ConString)
                    OdalFinance.BILLS_AddGroupToBillCompanies(_OFilter)

                    MessageBox.Show("Uspjesno izvrseno!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If

        Catch ex As Exception
            ' Errors from the group branch land here and are shown with an information icon rather
            ' than an error icon.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click

        ' There is no Try here, so an exception from the backup info form goes up to the caller.
        Dim _frm As New DRATATO.frm_BASE_BACKUP_INFO(True, False)
        _frm.ShowDialog()
        _frm.Dispose()

    End Sub
    Private Sub btnEXPORT_NAVA_Click(sender As Object, e As EventArgs) Handles btnEXPORT_NAVA.Click
        Try


            Dim _frm As New frm_ADMIN_NAVA_CONNECTOR
            _frm.ShowDialog()
            _frm.Dispose()

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btn_IZVOZ_SWING_Click(sender As Object, e As EventArgs) Handles btnEXPORT_SWING.Click

        Try

            Dim _frm As New DRATATO.frm_BASE_ChoseFORM(True)
            _frm.StartPosition = Windows.Forms.FormStartPosition.Manual
            ' Places the chooser so its right edge sits at the mouse cursor; for example, with the
            ' cursor at (800, 300) and a form 250 wide, the top-left corner is (550, 300).
            _frm.Location = New System.Drawing.Point(System.Windows.Forms.Cursor.Position.X - _frm.Width, System.Windows.Forms.Cursor.Position.Y)

            _frm.ADD_OPTION(1, "Izvoz skladišnih dokumenata", 0)
            _frm.ADD_OPTION(2, "Uvoz računa i postavljanje statusa naloga na 'FAKTURITANO' / 'DJELOMIČNO FAKTURIRANO'", 0)
            _frm.ADD_OPTION(99, "Odustani", 0)

            If _frm.ShowDialog = DialogResult.OK Then

                If _frm.OptionChosed = 1 Then

                    Dim oFilterSwing As New DRATATO.BASE_FILTER
                    ' The default range runs from the first day of the current month to today; on
                    ' the 15th it starts on the 1st at midnight and ends with the 15th passed
                    ' through DateToMaxHour.
                    oFilterSwing.DateFrom = New Date(Now.Year, Now.Month, 1)
                    oFilterSwing.DateTo = DRATATO.Mod_Main.DateToMaxHour(New Date(Now.Year, Now.Month, Now.Day))

                    Dim _frm_swing As New frm_SWING_TRANSFER(oFilterSwing, False)
                    _frm_swing.ShowDialog()
                    _frm_swing.Dispose()

                ElseIf _frm.OptionChosed = 2 Then


                    ' Two data layers are used: one reads from the external SWING connection
                    ' string in the local settings, the other writes to the main database.
                    Dim OdalSWING As New DAL_DB_FINANCE(DRATATO.mod_Global.G_Postavke_LOCAL.EXTERN_SWING)
                    Dim OdalFinance As New DAL_DB_FINANCE(DRATATO.mod_Global.G_ConString)
                    Dim dtRacuniSwing As DataTable = OdalSWING.PRODUX_SWING__GetRacuni()

                    For i As Integer = 0 To dtRacuniSwing.Rows.Count - 1

                        ' Each row has its own Try, so a bad row shows its error and the loop
                        ' moves on; the final completion message appears even if some rows failed.
                        Try
                            Dim _CompanyName As String = DRATATO.mod_Global.GetStringValue(dtRacuniSwing.Rows(i), "oznaka_projekta")
                            Dim _BillNumber As String = DRATATO.mod_Global.GetStringValue(dtRacuniSwing.Rows(i), "broj")
                            ' CDate and CDbl parse the text using the current culture; a value
                            ' they cannot parse throws into the per-row catch.
                            Dim _BillDate As Date = CDate(DRATATO.mod_Global.GetStringValue(dtRacuniSwing.Rows(i), "datum"))
                            Dim _BillValue As Double = CDbl(DRATATO.mod_Global.GetStringValue(dtRacuniSwing.Rows(i), "iznos"))

                            ' Each imported bill is saved together with the ID of the logged-in
                            ' user.
                            OdalFinance.ZADUZENJA_SWING_InsertUpdate(_BillDate, _BillNumber, _BillValue, _CompanyName, DRATATO.mod_Global.G_Korisnik_Logged.ID)

                        Catch ex As Exception
                            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                        End Try

                    Next

                    MessageBox.Show("Uvoz završen!")

                ElseIf _frm.OptionChosed = 99 Then
                    ' Choosing option 99 exits, and a dialog result other than OK falls through,
                    ' so both end with nothing done.
                    Exit Sub
                End If

            End If


        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub btnWOOMCOMERCE_Click(sender As Object, e As EventArgs) Handles btnWOOMCOMERCE.Click
        Try


            Dim _frm As New frm_ADMIN_WOOCOMMERCE_REFRESH
            ' The form is opened with Show, so it is modeless and not disposed here, and the admin
            ' form stays usable while it is open.
            _frm.Show()

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub ntnVagaMETTLER_TOLEDO_Click(sender As Object, e As EventArgs) Handles ntnVagaMETTLER_TOLEDO.Click
        ' Not wrapped in Try, so an error opening the scale tool goes up to the caller.
        Dim _frm As New frm_ALATI_VAGA_METTLER_TOLEDO(1)
        _frm.ShowDialog()
        _frm.Dispose()
    End Sub

    Private Sub btnGroupArtikli_Click(sender As Object, e As EventArgs) Handles btnGroupArtikli.Click
        ' Uses the same rights rule as the price group change button: the user needs either the
        ' article administration right or admin status.
        If DRATATO.mod_Global.G_Korisnik_Logged.USR_CAN_ADMINISTRATE_ARTICALS = False And DRATATO.mod_Global.G_Korisnik_Logged.IsAdmin = False Then
            MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim _frm As New frm_FIN_ARTIKLI_GROUP_ACTIONS
        _frm.ShowDialog()
        _frm.Dispose()
    End Sub
End Class
''' <summary>
''' Holds the values for one record as public fields covering dates, type, reference number, user,
''' status, invoicing user and payment type, with no behaviour of its own.
''' </summary>
Public Class MEM_Zaduzenja_AUTO
    Dim m_oDB As DAL_DB_CLANARINE

    Public DATE_ZADUZENJA As Date
    Public DATUM_VALUTE As Date
    Public DATE_PERIOD_START As Date
    Public DATE_PERIOD_STOP As Date
    Public MEM_MTY_ID As Integer
    Public MTY_NAZIV As String
    Public POZIV_NA_BROJ As String
    Public USER_ID As Integer
    Public INDEX As Integer
    Public STATUS_ID As Integer
    Public STATUS As String
    Public USR_ID_FACTURED As Integer
    Public USER_FACTURED As String
    Public USER_FACTURED_OZNAKA As String



    Public PAYMENT_TYPE_ID As Integer
    Public PAYMENT_TYPE As String
    ''' <summary>
    ''' Together with PAYMENT_TYPE_FISKAL_SIGN, these fields carry the fiscal details of the payment
    ''' type alongside its ID and name.
    ''' </summary>
    Public PAYMENT_TYPE_NEED_FISKAL As Boolean
    Public PAYMENT_TYPE_FISKAL_SIGN As String

    Public Fisk_fis_np As String
    Public SEND_MAIL_BCC As Boolean


End Class
