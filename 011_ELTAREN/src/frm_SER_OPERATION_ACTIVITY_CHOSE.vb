Imports DRATATO

''' <summary>
''' Activity panel of the service operations program: the logged user's operations, the work journal
''' that is open for him, and the buttons to start an operation, stop the open one, or log off.
''' m_NEXT_ACTION tells the main form what follows (0 nothing, 1 log off, 2 open the panel again).
''' </summary>
Public Class frm_SER_OPERATION_ACTIVITY_CHOSE
    Inherits System.Windows.Forms.Form

    Public Event Logoff()

    Public m_NEXT_ACTION As Integer = 0
    Private m_OpenJournal As SER_JournalItem

    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblOpen As System.Windows.Forms.Label
    Friend WithEvents btnStart As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnStop As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnLogoff As Infragistics.Win.Misc.UltraButton

    Public Sub New()
        lblOpen = New Label With {.Name = "lblOpen", .Dock = DockStyle.Top, .Height = 40, .Font = New Font("Microsoft Sans Serif", 12.0!, FontStyle.Bold)}
        grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid With {.Name = "grdItems", .Dock = DockStyle.Fill}
        Dim pan As New Panel With {.Dock = DockStyle.Bottom, .Height = 70}
        btnStart = New Infragistics.Win.Misc.UltraButton With {.Name = "btnStart", .Text = "Započni operaciju", .Location = New Point(10, 8), .Size = New Size(180, 54)}
        btnStop = New Infragistics.Win.Misc.UltraButton With {.Name = "btnStop", .Text = "Završi operaciju", .Location = New Point(200, 8), .Size = New Size(180, 54)}
        btnLogoff = New Infragistics.Win.Misc.UltraButton With {.Name = "btnLogoff", .Text = "Odjava", .Location = New Point(390, 8), .Size = New Size(180, 54)}
        pan.Controls.AddRange(New Control() {btnStart, btnStop, btnLogoff})
        Controls.AddRange(New Control() {grdItems, lblOpen, pan})
        ClientSize = New Size(800, 520)
        Text = "Operacije"
    End Sub

    ''' <summary>Loads the logged user's operations and his open journal; the next action starts at 0.</summary>
    Public Sub SetOperationData()
        Try
            m_NEXT_ACTION = 0
            If G_Korisnik_Logged Is Nothing Then Exit Sub
            Dim oFilter As New BASE_FILTER
            oFilter.KorisnikID = G_Korisnik_Logged.ID
            Dim oDB As New DAL_DB_SERVIS(G_ConString)
            grdItems.DataSource = oDB.SRV_SERVISNINALOZI_OPERACIJE_GetBy_KorisnikID(oFilter)
            Dim iOpen As Integer = oDB.SERVISNINALOZI_OPERACIJE_JOURNALS_GetOpened_ByKorisnikID(oFilter)
            If iOpen > 0 Then
                m_OpenJournal = New SER_JournalItem(iOpen)
                lblOpen.Text = "U tijeku: " & m_OpenJournal.SERVISNI_NALOG_LABEL & " - " & m_OpenJournal.OPER_TEH & " (od " & m_OpenJournal.DATE_START.ToString("dd.MM.yyyy HH:mm") & ")"
            Else
                m_OpenJournal = Nothing
                lblOpen.Text = "Nema operacije u tijeku."
            End If
            btnStop.Enabled = m_OpenJournal IsNot Nothing
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Closes the open journal: stop time now, hours worked from its start.</summary>
    Private Sub StopOpenJournal()
        If m_OpenJournal Is Nothing Then Exit Sub
        m_OpenJournal.DATE_STOP = Now
        m_OpenJournal.HOURS = Math.Round((m_OpenJournal.DATE_STOP - m_OpenJournal.DATE_START).TotalHours, 2)
        m_OpenJournal.Update()
        m_OpenJournal = Nothing
    End Sub

    ''' <summary>Starts the chosen operation for the logged user; an operation still open is stopped first.</summary>
    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        Try
            If grdItems.ActiveRow Is Nothing Then
                MessageBox.Show("Odaberite operaciju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            StopOpenJournal()
            Dim oJ As New SER_JournalItem
            oJ.OPERACIJA_ID = CInt(GetValue(grdItems.ActiveRow, "SNO_ID"))
            oJ.USER_ID = G_Korisnik_Logged.ID
            oJ.USER_ID_CREATED = G_Korisnik_Logged.ID
            oJ.DATE_START = Now
            oJ.DATE_CREATED = oJ.DATE_START
            oJ.Insert()
            SetOperationData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        Try
            StopOpenJournal()
            SetOperationData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnLogoff_Click(sender As Object, e As EventArgs) Handles btnLogoff.Click
        m_NEXT_ACTION = 1
        RaiseEvent Logoff()
        Close()
    End Sub
End Class
