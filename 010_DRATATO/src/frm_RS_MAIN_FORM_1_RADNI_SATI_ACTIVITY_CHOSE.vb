' Shows the signed-in user's work-hours status and opens the related check-in, history, settings
' and user-list dialogs. LoadStatusPrijava is the shared refresh path: it runs database action 211
' through a modal frm_BASE_DB_Get, stores the result table in the global G_RS_LOGIRANI_KORISNICI
' and updates the status labels and the logged-user count. The constructor, the history and
' check-in flows, and the user-count link call it after anything that may change a record. The
' user-count link reads the global table that this refresh fills.
Imports Infragistics.Win
Public Class frm_RS_MAIN_FORM_1_RADNI_SATI_ACTIVITY_CHOSE

    Event Logoff()

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' This runs inside the constructor, before the Load event, so the first status query and
        ' its modal dialog happen while the form is being built.
        Try
            lblKorisnik.Text = G_RS_USER_SIGNED.NAZIV

            Call LoadStatusPrijava()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call ShowPrecaci(e)
    End Sub

    Private Sub frm_Admin_Chose_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pan1.BackColor = Var_Color_PanelBackground
        BackColor = Var_Color_FormBackground

        ' Labels are styled here, after the constructor has already filled their text.
        Call SET_GUI_LABEL_VALUE(lblKorisnik, False)
        Call SET_GUI_LABEL_VALUE(lblStatus, False)
        Call SET_GUI_LABEL_VALUE(lblStatus2, False)

        Call SET_GUI_LABEL_LINK(lblUsersLogged, False)

        lblStatus.Appearance.FontData.Bold = DefaultableBoolean.True

    End Sub

    Sub ActivateForm()
        Try
            Me.Activate()
            Me.Show()
        Catch ex As Exception
        End Try
    End Sub

#Region "BTN Functions"

    ''' <summary>
    ''' Keeps pan2 centred on every resize.
    ''' </summary>
    Private Sub frm_OPERATION_ACTIVITY_CHOSE_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            Dim p As New Point
            ' The / operator yields a Double, which is rounded when stored in the Integer
            ' coordinate. For example, a width of 1000 and a panel width of 600 give X = 200.
            ' Errors are silently ignored.
            p.X = (Me.Width - pan2.Width) / 2
            p.Y = (Me.Height - pan2.Height) / 2
            pan2.Location = p

        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnLoginForm_Click(sender As Object, e As EventArgs) Handles btnLoginForm.Click
        Me.Close()
    End Sub

    Private Sub btnHistory_Activity_Click(sender As Object, e As EventArgs) Handles btnHistory_Activity.Click
        Try
            Dim FILTER As New BASE_FILTER
            FILTER.KorisnikID = G_RS_USER_SIGNED.ID
            FILTER.Korisnik = G_RS_USER_SIGNED.NAZIV

            FILTER.DateTo = Now
            FILTER.DateFrom = Now
            ' Both dates start at the current time. The status is refreshed only when the list
            ' dialog reports a change.
            FILTER.TYPE_ID = 1
            Dim frm As New frm_RS_ITEM_Lista(FILTER)

            frm.ShowDialog()

            If frm.bIsChanged Then
                Call LoadStatusPrijava()
            End If

            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub btnACTIVITY_REPORT_Click(sender As Object, e As EventArgs) Handles btnACTIVITY_REPORT.Click
        Call PrijavaOdjava()
    End Sub

#End Region

    ''' <summary>
    ''' Decides between creating a new record and opening the existing one, using the first row
    ''' returned by action 211 for the signed-in user.
    ''' </summary>
    Sub PrijavaOdjava()
        Try
            Dim VAL As Integer = 0

            Dim FILTER As New BASE_FILTER
            FILTER.KorisnikID = G_RS_USER_SIGNED.ID
            FILTER.Korisnik = G_RS_USER_SIGNED.NAZIV
            FILTER.TYPE_ID = 1

            Dim frm As New frm_BASE_DB_Get
            frm.SetAction(211, FILTER)
            frm.ShowDialog()
            If frm.isOK = True Then
                Try
                    Dim DT As DataTable = frm.ResObj

                    ' An empty result leaves VAL at 0, which selects the new-record path.
                    If DT.Rows.Count = 0 Then
                        VAL = 0
                    Else
                        VAL = GetValue(DT.Rows(0), "RS_ID")
                    End If

                    Dim FORMA As New frm_RS_ITEM_T1

                    If VAL = 0 Then
                        ' Mode 3 is prepared with the filter, and the entry date is preset before
                        ' the dialog opens. The status is reloaded only when the form reports a
                        ' change, whatever the dialog result is.
                        Call FORMA.SetMode(3, True, FILTER)
                        Call FORMA.btnSetDateUlaz_Click(Nothing, Nothing)

                        If FORMA.ShowDialog() = DialogResult.OK Then

                        End If


                        If FORMA.ISChanged Then Call LoadStatusPrijava()

                        FORMA.Dispose()

                    Else
                        Dim FS As New RS_Item(VAL)

                        ' The status is reloaded only when the detail view returns True.
                        If Show_RS_Item_Detail(VAL, 1) Then
                            Call LoadStatusPrijava()
                        End If

                    End If
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Else
                ' When the query fails, the worker's error text is shown and nothing is opened.
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Sub LoadStatusPrijava()
        Try
            ' Inner errors are shown to the user. The outer handler swallows anything else.
            Try

                Dim FILTER As New BASE_FILTER
                ' This filter sets only the type, unlike PrijavaOdjava's filter, so the returned
                ' table holds every user's row. Its row count becomes the logged-user figure.
                FILTER.TYPE_ID = 1
                Dim frm As New frm_BASE_DB_Get
                frm.SetAction(211, FILTER)
                frm.ShowDialog()
                If frm.isOK = True Then
                    Try
                        G_RS_LOGIRANI_KORISNICI = frm.ResObj
                        lblUsersLogged.Text = G_RS_LOGIRANI_KORISNICI.Rows.Count.ToString

                        Dim I As Integer = 0, D As Date


                        For I = 0 To G_RS_LOGIRANI_KORISNICI.Rows.Count - 1
                            ' The first row whose RS_USER_ID matches the signed-in user sets the
                            ' green status. The form is disposed before the early exit, because
                            ' the Dispose at the end is skipped.
                            If G_RS_USER_SIGNED.ID = GetValue(G_RS_LOGIRANI_KORISNICI.Rows(I), "RS_USER_ID") Then
                                lblStatus.Appearance.ForeColor = Color.Green
                                lblStatus.Text = "PRIJAVLJEN - " & DateToString(GetValue(G_RS_LOGIRANI_KORISNICI.Rows(I), "RS_DATE_START"), True)
                                D = GetValue(G_RS_LOGIRANI_KORISNICI.Rows(I), "RS_DATE_EXPECTED_END")
                                ' Date.MinValue is treated as no expected end, so the second label
                                ' is hidden.
                                If D.Equals(Date.MinValue) Then
                                    lblStatus2.Visible = False
                                Else
                                    lblStatus2.Visible = True
                                    lblStatus2.Text = "Očekivani završetak smjene  - " & DateToString(D, True)
                                End If

                                frm.Dispose()
                                Exit Sub
                            End If
                        Next

                        ' This is reached only when no row matches the signed-in user, including
                        ' when the table is empty.
                        lblStatus.Text = "NEPRIJAVLJEN"
                        lblStatus.Appearance.ForeColor = Color.Red

                        lblStatus2.Visible = False

                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Else
                    MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                frm.Dispose()

            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        Catch ex As Exception
        End Try

    End Sub


    Private Sub btnPostavke_Click(sender As Object, e As EventArgs) Handles btnPostavke.Click
        Try
            Dim FORMA As New frm_RS_Admin_RADNI_SATI
            FORMA.ShowDialog()
            FORMA.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Refreshes the global table first, then opens the grid only when at least one row exists. Any
    ''' error is swallowed.
    ''' </summary>
    Private Sub lblUsersLogged_Click(sender As Object, e As EventArgs) Handles lblUsersLogged.Click
        Try
            LoadStatusPrijava()

            If G_RS_LOGIRANI_KORISNICI.Rows.Count > 0 Then
                Dim frm As New frm_ITEM_GRID(33, G_RS_LOGIRANI_KORISNICI, True, False)
                frm.ShowDialog()
                frm.Dispose()
            End If

        Catch ex As Exception
        End Try
    End Sub

End Class
