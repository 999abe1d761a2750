' Lists campaigns through the wait dialog with the CAMP_FILTER action, passing m_Filter after
' copying the index combo into it. The same form serves as a picker, closed by Choose, Cancel or
' Escape, and as a manager, where opening, adding and deleting a campaign each refresh the list.
' Deleting is allowed to admins and to the responsible user, checked against the row's
' CMP_URS_ID_ASSIGNED before the action runs.
Imports DRATATO

''' <summary>
''' The list of campaigns the filter gives (BASE_FILTER: KorisnikID = the campaigns of that user,
''' INDEX 0 all / 1 active / 2 inactive, DateFrom/DateTo). In choose mode OK closes the dialog with
''' the active row in grdStavke; otherwise the list opens, adds and deletes campaigns.
''' </summary>
Public Class frm_CAMP_CampaignsList

    Private m_Filter As BASE_FILTER
    Private m_bChose As Boolean

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bChose As Boolean)
        InitializeComponent()
        ' A missing filter becomes an empty BASE_FILTER, and an INDEX outside 0 to 2 falls back to
        ' 0, all campaigns.
        m_Filter = If(oFilter, New BASE_FILTER)
        m_bChose = bChose
        cmbIndex.Items.AddRange(New Object() {"Sve kampanje", "Aktivne", "Neaktivne"})
        cmbIndex.SelectedIndex = If(m_Filter.INDEX >= 0 AndAlso m_Filter.INDEX <= 2, m_Filter.INDEX, 0)
        btnChose.Visible = bChose
        btnCancel.Visible = bChose
        btnClose.Visible = Not bChose
    End Sub

    Private Sub frm_CAMP_CampaignsList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The user's name goes into the title only when the filter names a user both by an ID
        ' above 0 and by a non-empty name.
        lblTitle.Text = If(m_Filter.KorisnikID > 0 AndAlso m_Filter.Korisnik <> "", "Kampanje: " & m_Filter.Korisnik, "Kampanje")
        RefreshData()
    End Sub

    Public Sub RefreshData()
        Try
            ' The combo is the source of INDEX, so the value given in the filter only sets the
            ' starting selection.
            m_Filter.INDEX = cmbIndex.SelectedIndex
            Dim frm As New frm_BASE_DB_Get
            frm.SetAction(BW.CAMP_FILTER, m_Filter)
            frm.ShowDialog()
            If frm.isOK Then
                grdStavke.DataSource = frm.ResObj
                lblCount.Text = CStr(CType(frm.ResObj, DataTable).Rows.Count)
            Else
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The Refresh button and a committed index change both requery. SelectionChangeCommitted fires
    ''' only on user picks, so setting SelectedIndex in the constructor runs no query.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click, cmbIndex.SelectionChangeCommitted
        RefreshData()
    End Sub

    Private Sub btnChose_Click(sender As Object, e As EventArgs) Handles btnChose.Click
        If grdStavke.ActiveRow Is Nothing Then
            MessageBox.Show("Odaberite kampanju!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Dim frm As New frm_CAMP_Campaign
        ' The new card is loaded with its own default campaign, whose ID 0 makes Save insert it.
        frm.LoadData(frm.m_Campaign)
        frm.ShowDialog()
        ' The list requeries only when the card reports a change.
        If frm.IsChanged Then RefreshData()
        frm.Dispose()
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        If grdStavke.ActiveRow Is Nothing Then Exit Sub
        ' In choose mode Open acts as OK. Otherwise the campaign opens by its CMP_ID and the list
        ' is requeried whether or not anything changed.
        If m_bChose Then
            btnChose_Click(Nothing, Nothing)
        Else
            ShowCampaignDetail(CInt(GetValue(grdStavke.ActiveRow, "CMP_ID")))
            RefreshData()
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If grdStavke.ActiveRow Is Nothing Then Exit Sub
        ' Only the ID and responsible user are needed: the ID for the delete and the user for the
        ' rights check below. A missing CMP_URS_ID_ASSIGNED becomes 0, which matches no logged-in
        ' user with an ID above 0.
        Dim oCampaign As New CAMP_Campaign With {.Campaign_ID = CInt(GetValue(grdStavke.ActiveRow, "CMP_ID")), .UserAssignedID = CInt(If(GetValue(grdStavke.ActiveRow, "CMP_URS_ID_ASSIGNED"), 0))}
        If Not G_Korisnik_Logged.IsAdmin AndAlso oCampaign.UserAssignedID <> G_Korisnik_Logged.ID Then
            MessageBox.Show("Kampanju može izbrisati samo odgovorni korisnik ili administrator!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If MessageBox.Show("Izbrisati kampanju " & GetStringValue(grdStavke.ActiveRow, "CMP_NAME") & "?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        Dim frm As New frm_BASE_DB_Get
        frm.SetAction(BW.CAMP_DELETE, oCampaign)
        frm.ShowDialog()
        ' The list is requeried even after a failed delete.
        If Not frm.isOK Then MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        frm.Dispose()
        RefreshData()
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape and Enter act only in choose mode; in manage mode they do nothing here.
        If e.KeyCode = Keys.Escape AndAlso m_bChose Then Me.DialogResult = DialogResult.Cancel
        If e.KeyCode = Keys.Enter AndAlso m_bChose Then btnChose_Click(Nothing, Nothing)
    End Sub

    Private Sub grdStavke_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        GridSettingsColors(grdStavke, True)
        GridSettingsColumns(grdStavke, "CMP_NAME", "Naziv", 250, 0)
        GridSettingsColumns(grdStavke, "CMP_DATE_START", "Početak", 90, 1, Infragistics.Win.HAlign.Right, "dd.MM.yyyy")
        GridSettingsColumns(grdStavke, "CMP_DATE_END", "Završetak", 90, 2, Infragistics.Win.HAlign.Right, "dd.MM.yyyy")
        GridSettingsColumns(grdStavke, "USER_ASSIGNED", "Odgovoran", 150, 3)
        GridSettingsColumns(grdStavke, "BROJ_STAVKI", "Stavki", 60, 4, Infragistics.Win.HAlign.Right)
        GridSettingsColumns(grdStavke, "CMP_ACTIVE", "Aktivna", 60, 5)
    End Sub
End Class
