' Lists bills with a protection code but no JIR in a grid bound to a DataView, filtered in memory
' by bill label or customer. The constructor stores the filter and calls SetData. SetData fetches
' the rows again, rebinds the grid and reapplies SetFilter, which enables Potpiši only while some
' row is visible. Potpiši hands the filtered view to the fiscalisation wait dialog, reports its
' counts and then reloads. Double-click opens a bill without reloading.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Bills that carry a protection code but no JIR yet (FIN_BILLS_GetUnsignedBills, for the filter's business
''' premises or all of them): Potpiši sends them afterwards (naknadna dostava) through
''' frm_PUBLIC_fiskalizacija_please_wait, shows how many were signed and lists the rest again.
''' </summary>
Public Class frm_FIS_UnsignedBills

    Private m_Filter As DRATATO.BASE_FILTER
    Private m_dvImput As DataView

    Public Sub New(ByVal oFilter As DRATATO.BASE_FILTER)
        InitializeComponent()
        ' A Nothing filter is replaced by a new BASE_FILTER, so the query and the title check
        ' always get an object.
        m_Filter = If(oFilter, New DRATATO.BASE_FILTER)
        btnCANCEL.Text = "Zatvori"
        ' With a premises in the filter, the title names it. Otherwise the designer's title stays.
        If m_Filter.POSLOVNI_PROSTOR_ID > 0 Then Me.Text = "Nepotpisani računi - " & m_Filter.POSLOVNI_PROSTOR
        SetData()
    End Sub

    Private Sub SetData()
        Try
            Dim oDAL As New DAL_DB_FINANCE(G_ConString)
            m_dvImput = New DataView(oDAL.BILLS_GetUnsignedBills(m_Filter))
            grdItems.DataSource = m_dvImput
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub SetFilter()
        If m_dvImput Is Nothing Then Exit Sub
        ' Escaped for a DataView LIKE expression: quotes are doubled, and [, * and % are bracketed
        ' so they match literally.
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        m_dvImput.RowFilter = If(sFind = "", "", "BL_LABEL LIKE '%" & sFind & "%' OR BL_NAME LIKE '%" & sFind & "%'")
        ' When the search hides every row, the send button is disabled.
        btnOK.Enabled = m_dvImput.Count > 0
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "BL_LABEL", "Račun", 90, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "BL_DATE_DOCUMENT", "Datum", 110, 1, HAlign.Right, "dd.MM.yyyy. HH:mm")
            GridSettingsColumns(grdItems, "BL_NAME", "Kupac", 150, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "PP_OZNAKA", "Posl. prostor", 70, 3, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "NU_NAME", "Napl. uređaj", 70, 4, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "BL_FIS_TOTAL", "Iznos", 80, 5, HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdItems, "BL_FIS_ZASTITNI_KOD", "ZKI", 150, 6, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Sends the listed (filtered) bills to the tax authority, then reloads what is still unsigned.</summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            ' Checks the filtered view, so a search that hides every row also stops the send.
            If m_dvImput Is Nothing OrElse m_dvImput.Count = 0 Then
                MessageBox.Show("Nema nepotpisanih računa.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The filtered view itself is passed, so only the rows left visible by the search are
            ' sent, not everything the query returned.
            Dim fis As New frm_PUBLIC_fiskalizacija_please_wait(varConfig_FISKALIZACIJA.v_HostName, G_CERTIFIKAT, WebService_Info.RACUNI_NAKNADNO, m_dvImput)
            fis.ShowDialog()
            ' The counts are read from the wait dialog after it closes and before it is disposed.
            Dim sMsg As String = "Obrađeno računa: " & fis.count_TOTAL & vbNewLine & "Potpisano: " & fis.count_OK & vbNewLine & "Greške: " & fis.count_ERRORS
            If fis.Var_ErrorDescription <> "" Then sMsg &= vbNewLine & fis.Var_ErrorDescription
            fis.Dispose()
            MessageBox.Show(sMsg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Reloading lists again only what the query still returns after the send.
            SetData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    Private Sub grdItems_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        ' The result of ShowBillDetail is ignored, so no reload follows.
        ShowBillDetail(CInt(GetValue(grdItems.ActiveRow, "BL_ID")))
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        Me.ActiveControl = txtFind
    End Sub

End Class
