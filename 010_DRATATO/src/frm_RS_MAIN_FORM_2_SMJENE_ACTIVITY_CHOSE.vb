' Shows the signed-in user's shift screen and keeps today's type-2 entries current. On
' construction it fills the user label and calls LoadSmjene, which runs action 210 through a modal
' frm_BASE_DB_Get for the whole current day. It stores the result in the shared globals
' G_RS_SMJENE_DT and G_RS_SMJENE_DATE and writes the row count and date to the labels.
' PrijavaOdjava runs action 211 for the user and opens frm_RS_ITEM_T1 either for a new entry or
' for closing an existing one. The history list, the count label and any dialog that reports a
' change all call LoadSmjene again.
Imports DRATATO.mod_GUI
Imports DRATATO.Mod_Main

Public Class frm_RS_MAIN_FORM_2_SMJENE_ACTIVITY_CHOSE

#Region "Global declaration -------------------------------------------------------------------"
    Public Event Logoff()
#End Region

    Public Sub New()
        InitializeComponent()
        'Bind stuff
        Try
            ' G_RS_USER_SIGNED must already be set; if it is Nothing, the exception is caught and
            ' shown, and the form opens with empty labels.
            lblKorisnik.Text = G_RS_USER_SIGNED.NAZIV

            ' Runs before Load, so the user sees the database progress dialog before this form
            ' appears.
            LoadSmjene()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region "F O R M  keyDown()"


    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ShowPrecaci(e)
    End Sub

#End Region

#Region "F O R M  Load()"

    Private Sub frm_Admin_Chose_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.pan1.BackColor = Var_Color_PanelBackground
        Me.BackColor = Var_Color_FormBackground
        Call SET_GUI_LABEL_VALUE(lblKorisnik, False)
        Call SET_GUI_LABEL_VALUE(lblDate, False)
        Call SET_GUI_LABEL_LINK(lblSmjeneCount, False)
    End Sub
#End Region

#Region "Public Activate Form"
  
    Public Sub ActivateForm()
        Try
            Me.Activate()
            Me.Show()

        Catch ex As Exception

        End Try
    End Sub


#End Region


#Region "F O R M  Resize()"

    Private Sub frm_OPERATION_ACTIVITY_CHOSE_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            Dim l_newLoc As New System.Drawing.Point

            ' Centres pan2 in the form; the Double result is rounded into the Integer field, e.g.
            ' (801 - 400) / 2 = 200.5 becomes 200.
            l_newLoc.X = (Me.Width - Me.pan2.Width) / 2
            l_newLoc.Y = (Me.Height - Me.pan2.Height) / 2

            Me.pan2.Location = l_newLoc
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "btnLOGOUT_Click()"

    Private Sub btnLoginForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoginForm.Click
        Me.Close()
    End Sub


#End Region


#Region "btnHistory_Activity_Click"
    Private Sub btnHistory_Activity_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHistory_Activity.Click
        Try

            Dim l_FILTER As New BASE_FILTER
            l_FILTER.TYPE_ID = 2

            ' Users with this right, and admins, leave the user fields empty and so see every
            ' user's entries; everyone else is limited to their own ID and name.
            If (G_RS_USER_SIGNED.USR_CAN_ADMINISTRATE_PRIJAVE_ODJAVE = True Or G_RS_USER_SIGNED.IsAdmin = True) Then

            Else
                l_FILTER.KorisnikID = G_RS_USER_SIGNED.ID
                l_FILTER.Korisnik = G_RS_USER_SIGNED.NAZIV
            End If

            l_FILTER.DateTo = Now
            l_FILTER.DateFrom = Now

            Dim l_frm_Lista As New frm_RS_ITEM_Lista(l_FILTER)
            l_frm_Lista.ShowDialog()
            ' Reloads the count only when the list reports an edit, which avoids an extra database
            ' round trip.
            If (l_frm_Lista.bIsChanged = True) Then
                Call LoadSmjene()
            End If

            l_frm_Lista.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Has no Handles clause, so it only runs if other code attaches it or calls it.
    ''' </summary>
    Public Sub btnACTIVITY_REPORT_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Call PrijavaOdjava()

    End Sub

    Public Sub PrijavaOdjava()

        Try
            Dim l_FILTER As New BASE_FILTER()

            l_FILTER.KorisnikID = G_RS_USER_SIGNED.ID
            l_FILTER.Korisnik = G_RS_USER_SIGNED.NAZIV
            l_FILTER.TYPE_ID = 2

            Dim l_dbget As New frm_BASE_DB_Get
            ' Action 211 is filtered to the signed-in user, and the RS_ID of its first row decides
            ' which branch runs below.
            l_dbget.SetAction(211, l_FILTER)
            l_dbget.ShowDialog()

            If l_dbget.isOK = True Then
                Try
                    Dim dt As DataTable = l_dbget.ResObj
                    Dim l_ID As Integer

                    ' An empty result counts as ID 0, which means no existing entry, so a new one
                    ' is created.
                    If (dt.Rows.Count = 0) Then
                        l_ID = 0
                    Else
                        l_ID = GetValue(dt.Rows(0), "RS_ID")
                    End If

                    If l_ID = 0 Then
                        Dim lfrm As New frm_RS_ITEM_T1

                        ' Mode 3 opens a new item, and the entry time is pre-filled by calling the
                        ' click handler directly. The handler must therefore tolerate Nothing for
                        ' both arguments.
                        lfrm.SetMode(3, True, Nothing)
                        lfrm.btnSetDateUlaz_Click(Nothing, Nothing)
                        ' The dialog result is ignored; only ISChanged decides whether the counts
                        ' are reloaded.
                        If lfrm.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                        End If
                        If (lfrm.ISChanged = True) Then
                            Call LoadSmjene()
                        End If
                        lfrm.Dispose()


                    Else
                        Dim lfrm As New frm_RS_ITEM_T1
                        Dim activity As New RS_Item(l_ID)

                        ' Loads the existing item into the form, switches to mode 1 and pre-fills
                        ' the exit time, so the user only confirms the departure.
                        lfrm.LoadData(activity, 2)
                        lfrm.SetMode(1, False, Nothing)
                        lfrm.btnSetDateIzlaz_Click(Nothing, Nothing)
                        If lfrm.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                        End If
                        If (lfrm.ISChanged = True) Then
                            Call LoadSmjene()
                        End If
                        lfrm.Dispose()
                    End If

                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Else
                ' When the background query fails, the worker's own error text is shown instead of
                ' an exception message.
                MessageBox.Show(l_dbget.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            l_dbget.Dispose()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    Public Sub LoadSmjene()

        Try
            Try
                Dim l_Filter As New BASE_FILTER

                l_Filter.TYPE_ID = 2
                ' Spans the current day from its first to its last hour.
                l_Filter.DateFrom = DateToMinHour(Now)
                l_Filter.DateTo = DateToMaxHour(Now)

                Dim l_dbget As New frm_BASE_DB_Get
                l_dbget.SetAction(210, l_Filter)
                l_dbget.ShowDialog()

                If l_dbget.isOK = True Then
                    Try
                        ' These globals are shared with other code. When action 210 fails, they
                        ' keep the values from the previous successful load.
                        G_RS_SMJENE_DT = l_dbget.ResObj
                        ' Stores the start-of-day value, so the date label shows the day queried
                        ' and not the current time.
                        G_RS_SMJENE_DATE = l_Filter.DateFrom

                        Me.lblSmjeneCount.Text = G_RS_SMJENE_DT.Rows.Count.ToString
                        Me.lblDate.Text = DateToString(G_RS_SMJENE_DATE, False)

                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try


                Else
                    MessageBox.Show(l_dbget.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                l_dbget.Dispose()

            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try
        Catch ex As Exception
        End Try
    End Sub

#Region "LoadSmjenePostavke_Click(ByVal sender"

    Private Sub btnPostavke_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPostavke.Click
        Try
            Dim l_frm_Smjene As New frm_RS_Admin_SMJENE
            l_frm_Smjene.ShowDialog()
            l_frm_Smjene.Dispose()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

#Region "lblUsersLogged_Click"
    Private Sub lblUsersLogged_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSmjeneCount.Click

        Try
            Call LoadSmjene()

            ' Reloads first so the grid matches the database. Grid 34 is opened only when there is
            ' at least one row.
            If G_RS_SMJENE_DT.Rows.Count > 0 Then
                Dim frm As New frm_ITEM_GRID(34, G_RS_SMJENE_DT, True, False)
                frm.ShowDialog()
                frm.Dispose()
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "lblDmjeneDate_Click"
    Private Sub lblDmjeneDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDate.Click
    End Sub
#End Region

End Class
