' The form searches for resources free in a period and hands the chosen row back to its caller as
' a new reservation. The constructor sets the period and the type list, then runs SetData once.
' btnFind runs SetData again, and each run writes the current period and type back into the shared
' m_Filter. On OK or a double-click, the active row and the period on screen go into
' M_REZERVACIJA, and the dialog closes with OK.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Finds the resources free in a period (REZ_FIND_FREE_RESOURCE), optionally of one resource type. The
''' period comes from oFilter.DateFrom / DateTo where set, else the next hour. "Rezerviraj" gives
''' M_REZERVACIJA: a new reservation of the chosen resource for that period, for the caller to open.
''' A period that ends before it starts is refused.
''' </summary>
Public Class frm_REZ_FIND_FREE

    Public M_REZERVACIJA As REZ_ResoutceRezervacija

    Private m_Filter As BASE_FILTER
    Private m_IsChoseForm As Boolean

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bIsChoseForm As Boolean)
        InitializeComponent()
        ' A Nothing filter is replaced by an empty one, so the reads below and the writes in
        ' SetData always have an object.
        m_Filter = If(oFilter, New BASE_FILTER)
        m_IsChoseForm = bIsChoseForm
        ' With no DateFrom the hour is truncated before AddHours(1), so a call at 14:37 gives a
        ' start of 15:00:00.
        Dim datStart As Date = If(m_Filter.DateFrom = Nothing, New Date(Now.Year, Now.Month, Now.Day, Now.Hour, 0, 0).AddHours(1), m_Filter.DateFrom)
        dtFrom.Value = datStart
        ' A DateTo that is missing or not after the start becomes one hour after the start, so the
        ' first SetData call never hits the end-before-start refusal. Example: a start of 15:00
        ' with DateTo 14:00 gives a period of 15:00 to 16:00.
        dtTo.Value = If(m_Filter.DateTo = Nothing OrElse m_Filter.DateTo <= datStart, datStart.AddHours(1), m_Filter.DateTo)
        Try
            Dim dt As DataTable = New DAL_DB_RESOURCE(G_ConString).RES_RESOURCETYPES_GetAll()
            Dim oRow As DataRow = dt.NewRow
            ' The placeholder row uses RT_ID 0, the same TIP_ID that SetData sends when nothing is
            ' selected, and InsertAt(…, 0) puts it first in the list.
            oRow("RT_ID") = 0
            oRow("RT_NAZIV") = "(sve vrste)"
            dt.Rows.InsertAt(oRow, 0)
            cmbTip.DisplayMember = "RT_NAZIV"
            cmbTip.ValueMember = "RT_ID"
            cmbTip.DataSource = dt
            ' Only a positive TIP_ID changes the selection. Otherwise the combo keeps whatever the
            ' binding selected.
            If m_Filter.TIP_ID > 0 Then cmbTip.SelectedValue = m_Filter.TIP_ID
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        ' The first search runs even if loading the types failed. In that case SelectedValue is
        ' Nothing, so TIP_ID goes out as 0.
        SetData()
    End Sub

    Private Sub SetData()
        ' Equal times are refused as well. When this refusal returns, m_Filter keeps its previous
        ' values and the grid keeps its previous rows.
        If dtTo.Value <= dtFrom.Value Then
            MessageBox.Show("Kraj razdoblja mora biti nakon početka!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            m_Filter.DateFrom = dtFrom.Value
            m_Filter.DateTo = dtTo.Value
            ' CInt works here because ValueMember is RT_ID, so SelectedValue holds the type ID
            ' rather than the display text.
            m_Filter.TIP_ID = If(cmbTip.SelectedValue Is Nothing, 0, CInt(cmbTip.SelectedValue))
            grdItems.DataSource = New DAL_DB_REZERVACIJA(G_ConString).REZERVACIJE_FIND_FREE_RESOURCE(m_Filter)
            ' Activating the first row lets OK work right away without a click in the grid.
            If grdItems.Rows.Count > 0 Then grdItems.Rows(0).Activate()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            For Each oCol As UltraGridColumn In e.Layout.Bands(0).Columns
                ' Every column is hidden first, so only the four set below are shown. RES_ID stays
                ' hidden, yet btnOK_Click still reads it. Any exception stops the layout wherever
                ' it had got to, and no message is shown.
                oCol.Hidden = True
            Next
            GridSettingsColumns(grdItems, "RES_NAZIV", "Resurs", 220, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "RT_NAZIV", "Vrsta", 150, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "RL_NAZIV", "Lokacija", 150, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "RES_NUMERIC", "Kapacitet", 80, 3, HAlign.Right, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFind.Click
        SetData()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click, grdItems.DoubleClick
        ' With no active row the click does nothing and the dialog stays open.
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        M_REZERVACIJA = New REZ_ResoutceRezervacija
        M_REZERVACIJA.RESOURCE_ID = CInt(GetValue(grdItems.ActiveRow, "RES_ID"))
        M_REZERVACIJA.RESOURCE_NAZIV = GetStringValue(grdItems.ActiveRow, "RES_NAZIV")
        ' The period is read from the pickers as they stand at the click, which can differ from
        ' the m_Filter of the last search.
        M_REZERVACIJA.DATUM_START = dtFrom.Value
        M_REZERVACIJA.DATUM_STOP = dtTo.Value
        ' The new reservation is always assigned to the logged-in user.
        M_REZERVACIJA.KOR_ID_DODJELJEN = G_Korisnik_Logged.ID
        M_REZERVACIJA.KORISNIK_DODJELJEN = G_Korisnik_Logged.NAZIV
        ' Setting DialogResult closes the modal form, and the caller then reads M_REZERVACIJA.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
    End Sub

End Class
