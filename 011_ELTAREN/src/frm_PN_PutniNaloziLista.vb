' Lists records of one of two kinds, fixed by the constructor's type: 3 gives local drives, and
' any other value gives travel orders. The kind changes the title, the fetch action, one grid
' column and the print path. Every search rebuilds the filter from the date controls plus the
' employee already stored by cbContact_CheckedChanged. The search then fetches through the modal
' frm_PN_DB_Get and keeps the table in m_dtResult, which is what printing uses. The form searches
' once on Load. After a card opened from a row closes, the form searches again and reselects that
' row by PN_ID. frm_PN_LokoVoznjeLista does nothing but pass type 3.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' The list of the travel orders (type 1, PN_PUTNINALOG_Get_By_Filter) or of the local drives (type 3,
''' PN_LOCOVOZNJE_Get_By_Filter), filtered by date and employee: Traži fills the grid, Detalji (a double click,
''' Enter) opens the row's card, Ispis prints the list (PN_ISPIS_PutniNaloziLista / PN_ISPIS_LokoVoznjeLista) and
''' the local drives' Ispis detaljno their lines (PN_LOCOVOZNJE_Get_By_Filter_Ispis, PN_ISPIS_LokoVoznjeListaDetail).
''' </summary>
Public Class frm_PN_PutniNaloziLista

    ''' <summary>
    ''' Every check in the form compares with 3 (= 3 or &lt;&gt; 3), so any other value behaves as
    ''' travel orders; the value itself goes to the fetch as TIP_ID.
    ''' </summary>
    Private m_Tip As Integer
    ''' <summary>
    ''' Kept across searches: SetFilter rewrites the type and dates each time, while ContactID and
    ''' ContactName change only in cbContact_CheckedChanged.
    ''' </summary>
    Private m_Filter As New PN_BASE_FILTER
    ''' <summary>
    ''' Shown in lblResult and passed to every report; it stays empty when neither the date nor the
    ''' employee filter is on.
    ''' </summary>
    Private m_FilterIspis As String = ""
    ''' <summary>
    ''' Assigned only by a successful search, so after a failed fetch the grid and printing still
    ''' use the previous result; it is Nothing until the first search succeeds.
    ''' </summary>
    Private m_dtResult As DataTable

    Public Sub New(ByVal iTip As Integer)
        InitializeComponent()
        m_Tip = iTip
        lblTitle.Text = If(iTip = 3, "Loko vožnje", "Putni nalozi")
        Me.Text = lblTitle.Text
        ' Only the local drives have a detailed print.
        btnPrintDetail.Visible = (iTip = 3)
        ' The default range runs from 1 January of the current year to today.
        dtStart.Value = New Date(Now.Year, 1, 1)
        dtEnd.Value = Now.Date
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        panFilter.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        SET_GUI_TITLE_MAIN(lblTitle)
        ' Load runs the first search with the default dates and no employee.
        btnFind_Click(Nothing, Nothing)
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter AndAlso grdItems.Focused Then
            btnDetail_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>The filter of the next search and its text for the print.</summary>
    Private Sub SetFilter()
        m_FilterIspis = ""
        m_Filter.TIP_ID = m_Tip
        If cbDate.Checked Then
            m_Filter.DateFrom = DateToMinHour(dtStart.Value)
            m_Filter.DateTo = DateToMaxHour(dtEnd.Value)
            m_FilterIspis = "Datum od " & DateToString(dtStart.Value, False) & " do " & DateToString(dtEnd.Value, False)
        Else
            m_Filter.DateFrom = Date.MinValue
            m_Filter.DateTo = Date.MinValue
        End If
        ' The employee line follows the date text on a new line, or stands alone when there is no
        ' date text, e.g. "Datum od … do …" then "Djelatnik: name".
        If m_Filter.ContactID <> Guid.Empty Then m_FilterIspis = If(m_FilterIspis = "", "", m_FilterIspis & vbNewLine) & "Djelatnik: " & m_Filter.ContactName
    End Sub

    Public Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFind.Click
        Try
            SetFilter()
            Dim oFrmDB As New frm_PN_DB_Get
            ' Action 28 fetches local drives and 27 travel orders; the detailed print uses 29.
            oFrmDB.SetAction(If(m_Tip = 3, 28, 27), m_Filter)
            ' The fetch runs while this dialog is shown modally; isOK, ResObj and m_bw_ErrMess are
            ' read only after it closes.
            oFrmDB.ShowDialog()
            If oFrmDB.isOK Then
                m_dtResult = CType(oFrmDB.ResObj, DataTable)
                grdItems.DataSource = m_dtResult
                lblResult.Text = m_FilterIspis
            Else
                ' On failure the grid keeps its previous rows.
                MessageBox.Show(oFrmDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            oFrmDB.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Checked: the employee is chosen from the contacts (no choice unchecks it); unchecked: any employee.</summary>
    Private Sub cbContact_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbContact.CheckedChanged
        Try
            If cbContact.Checked Then
                Dim frm As New frm_BASE_ContactList(0, "", True)
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' A new choice only changes the filter; the list changes on the next Traži.
                    m_Filter.ContactID = frm.CHOSED_CONTACT_ID
                    m_Filter.ContactName = frm.CHOSED_CONTACT_NAME
                End If
                frm.Dispose()
            Else
                m_Filter.ContactID = Guid.Empty
                m_Filter.ContactName = ""
            End If
            lblContact.Text = m_Filter.ContactName
            ' Unchecking here raises CheckedChanged again, and that call takes the Else branch and
            ' clears the label. By then the box is already unchecked, so there is no further call.
            If m_Filter.ContactID = Guid.Empty Then cbContact.Checked = False
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "PN_LABEL", "Broj", 90, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "PN_DATE_START", "Datum", 90, 1, HAlign.Left, "dd.MM.yyyy")
            GridSettingsColumns(grdItems, "Kontakt", "Djelatnik", 160, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "RES_NAZIV", "Vozilo", 120, 3, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "PN_OPIS", If(m_Tip = 3, "Svrha", "Zadatak"), 200, 4, HAlign.Left, Nothing)
            If m_Tip = 3 Then
                GridSettingsColumns(grdItems, "BR_KM", "Br. km", 70, 5, HAlign.Right, "#,##0.00")
            Else
                GridSettingsColumns(grdItems, "PN_ODREDISTE", "Odredište", 120, 5, HAlign.Left, Nothing)
            End If
            GridSettingsColumns(grdItems, "PN_TROSKOVI", "Troškovi", 90, 6, HAlign.Right, "#,##0.00")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The row's order or local drive opens in its card; the list is searched again when the card closes.</summary>
    Private Sub btnDetail_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDetail.Click
        Try
            ' Without an active row nothing opens.
            If grdItems.ActiveRow Is Nothing Then Exit Sub
            Dim iID As Integer = CInt(GetValue(grdItems.ActiveRow, "PN_ID"))
            Dim oPN As New PN_PutniNalog(iID)
            If m_Tip = 3 Then
                Dim frm As New frm_PN_LocoVoznja
                frm.LoadData(oPN)
                frm.ShowDialog()
                frm.Dispose()
            Else
                Dim frm As New frm_PN_PutniNalog
                frm.LoadData(oPN)
                frm.ShowDialog()
                frm.Dispose()
            End If
            ' The search always runs again after the card closes, whether or not anything changed.
            ' The row is then found again by the same PN_ID.
            btnFind_Click(Nothing, Nothing)
            GridRowSelect(grdItems, iID, "PN_ID")
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        btnDetail_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Both print buttons share this handler, and sender tells them apart.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click, btnPrintDetail.Click
        Try
            ' The empty check uses the last search's table, so the detailed print is also refused
            ' when the list is empty, even though it fetches its own rows.
            If m_dtResult Is Nothing OrElse m_dtResult.Rows.Count = 0 Then
                MessageBox.Show("Prazna tabela!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim oFrm As New frm_PN_Report
            Dim bOK As Boolean
            ' Travel orders always print the plain list, whichever button raised the event.
            If m_Tip <> 3 Then
                bOK = oFrm.PN_ISPIS_PutniNaloziLista(oFrm.rptViewer.LocalReport, m_dtResult, m_FilterIspis)
            ElseIf sender Is btnPrintDetail Then
                Dim oFrmDB As New frm_PN_DB_Get
                ' This print fetches with m_Filter as it stands now, not from m_dtResult.
                oFrmDB.SetAction(29, m_Filter)
                oFrmDB.ShowDialog()
                If oFrmDB.isOK Then
                    bOK = oFrm.PN_ISPIS_LokoVoznjeListaDetail(oFrm.rptViewer.LocalReport, CType(oFrmDB.ResObj, DataTable), m_FilterIspis)
                Else
                    MessageBox.Show(oFrmDB.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                oFrmDB.Dispose()
            Else
                bOK = oFrm.PN_ISPIS_LokoVoznjeLista(oFrm.rptViewer.LocalReport, m_dtResult, m_FilterIspis)
            End If
            ' bOK stays False when the detailed fetch fails, so no report is shown then.
            If bOK Then oFrm.ShowDialog()
            oFrm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class

''' <summary>The list of the local drives: its own type, so the main window keeps it open as a page beside the travel orders'.</summary>
Public Class frm_PN_LokoVoznjeLista
    Inherits frm_PN_PutniNaloziLista

    Public Sub New()
        ' Type 3 selects the local-drive behaviour throughout the base form.
        MyBase.New(3)
    End Sub

End Class
