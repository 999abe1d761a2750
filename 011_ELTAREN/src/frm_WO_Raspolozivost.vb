' The constructor picks a single source, the first of oDocument, oNalog and oSellerOrder that is
' given. It passes that source's item table, column names and warehouse to Check. Check folds the
' rows into m_dtRasp, one row per goods article, works out the missing quantity, sets
' m_IS_COUNT_OK and binds a DataView of the table to grdItems. The grid events only style that
' view and mark short rows, and txtFind narrows it through RowFilter.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Availability of a document's goods on its warehouse: for each article the quantity the document
''' needs (summed over its rows), the stock (FIN_Artical.ART_COUNT_ON_SKLADISTE) and what is missing.
''' Sources: a warehouse document (dtImputStavke on its SKLADISTE_ID), a work order (its items on the
''' service warehouse SER_SKLADISTE_ID) or a seller order (its items on the default warehouse).
''' m_IS_COUNT_OK is False when some goods article lacks stock; it is known right after the
''' constructor, so a save can check it without showing the form. Services are not counted.
''' </summary>
Public Class frm_WO_Raspolozivost

    ''' <summary>
    ''' Starts True and stays True when no source is given or the source has no item table, so an
    ''' empty check counts as passing.
    ''' </summary>
    Public m_IS_COUNT_OK As Boolean = True
    Private m_dtRasp As DataTable
    Private m_dvRasp As DataView

    ''' <param name="oWorkOrder">production work order (callers pass Nothing)</param>
    ''' <param name="oOffer">offer (callers pass Nothing)</param>
    Public Sub New(ByVal bIsChoseForm As Boolean, ByVal oWorkOrder As Object, ByVal oOffer As Object, ByVal oDocument As RM_Document,
                   Optional ByVal oNalog As SER_Nalog = Nothing, Optional ByVal oSellerOrder As FIN_SellerOrder = Nothing)
        InitializeComponent()
        ' The form only reports, so there is nothing to confirm and the cancel button is
        ' relabelled to close.
        btnOK.Visible = False
        btnCANCEL.Text = "Zatvori"
        ' A load error is shown here and is not passed to the caller, so m_IS_COUNT_OK then holds
        ' whatever Check had reached.
        Try
            ' Only the first given source is checked, and with none of them the grid stays
            ' unbound.
            If oDocument IsNot Nothing Then
                Check(oDocument.dtImputStavke, "ARTIKAL_ID", "QUANTITY", oDocument.SKLADISTE_ID)
            ElseIf oNalog IsNot Nothing Then
                Check(oNalog.dtArticals, "SNA_ART_ID", "SNA_COUNT", G_Postavke_DB.SER_SKLADISTE_ID)
            ElseIf oSellerOrder IsNot Nothing Then
                Check(oSellerOrder.dtArticals, "SOA_ART_ID", "SOA_COUNT", G_Postavke_LOCAL.RM_DEFAULT_SKLADISTE_ID)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' sArtColumn and sCountColumn name the article ID and quantity columns, which differ per
    ''' source, so one routine serves all three.
    ''' </summary>
    Private Sub Check(ByVal dtItems As DataTable, ByVal sArtColumn As String, ByVal sCountColumn As String, ByVal iSkladisteID As Integer)
        ' The result table is rebuilt on each call, so a second call starts from nothing.
        m_dtRasp = New DataTable
        With m_dtRasp.Columns
            .Add("ARTIKAL_ID", GetType(Integer))
            .Add("CODE", GetType(String))
            .Add("NAZIV", GetType(String))
            .Add("JED_MJERE", GetType(String))
            .Add("QUANTITY", GetType(Double))
            .Add("STANJE", GetType(Double))
            .Add("NEDOSTAJE", GetType(Double))
        End With
        m_IS_COUNT_OK = True
        If dtItems Is Nothing Then Exit Sub
        Dim oRows As New Dictionary(Of Integer, DataRow)
        For Each r As DataRow In dtItems.Rows
            ' Reading fields of a row in Deleted state throws, so such rows are skipped before any
            ' value is read.
            If r.RowState = DataRowState.Deleted Then Continue For
            ' Rows flagged in a DELETED column are skipped too, but only when the table has that
            ' column; a null flag counts as not deleted.
            If dtItems.Columns.Contains("DELETED") AndAlso CBool(If(GetValue(r, "DELETED"), False)) Then Continue For
            Dim iArtID As Integer = CInt(If(GetValue(r, sArtColumn), 0))
            ' Rows with a null or non-positive article ID add nothing.
            If iArtID <= 0 Then Continue For
            ' oRows maps each goods article ID to its result row, so repeated articles are summed
            ' into one line and loaded once.
            If Not oRows.ContainsKey(iArtID) Then
                ' A negative warehouse ID is passed on as 0.
                Dim oArt As New FIN_Artical(iArtID, Math.Max(iSkladisteID, 0))
                ' Services never enter oRows, so they add no line and cannot set m_IS_COUNT_OK to
                ' False.
                If oArt.IS_USLUGA Then Continue For
                Dim n As DataRow = m_dtRasp.NewRow
                n("ARTIKAL_ID") = iArtID
                n("CODE") = If(oArt.SIFRA, "")
                n("NAZIV") = If(oArt.NAZIV, "")
                n("JED_MJERE") = If(oArt.MJERA, "")
                n("QUANTITY") = 0.0
                n("STANJE") = oArt.ART_COUNT_ON_SKLADISTE
                m_dtRasp.Rows.Add(n)
                oRows.Add(iArtID, n)
            End If
            ' Example: article 7 in two rows with counts 2 and 3 gives QUANTITY 5. A null count
            ' adds 0.
            oRows(iArtID)("QUANTITY") = CDbl(oRows(iArtID)("QUANTITY")) + CDbl(If(GetValue(r, sCountColumn), 0))
        Next
        For Each n As DataRow In m_dtRasp.Rows
            ' A surplus clamps to 0, so a need of 2 against a stock of 5 gives 0. A need of 5
            ' against a stock of 4 gives 1 and clears m_IS_COUNT_OK, and a stock of -1 with a need
            ' of 2 gives 3.
            n("NEDOSTAJE") = Math.Max(0, CDbl(n("QUANTITY")) - CDbl(n("STANJE")))
            If CDbl(n("NEDOSTAJE")) > 0 Then m_IS_COUNT_OK = False
        Next
        ' The view is kept in m_dvRasp so txtFind can filter it later without rebuilding the
        ' table.
        m_dvRasp = New DataView(m_dtRasp)
        grdItems.DataSource = m_dvRasp
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "CODE", "Šifra", 90, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "NAZIV", "Artikal", 220, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "JED_MJERE", "JM", 50, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "QUANTITY", "Potrebno", 80, 3, HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdItems, "STANJE", "Stanje", 80, 4, HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdItems, "NEDOSTAJE", "Nedostaje", 80, 5, HAlign.Right, "#,##0.00")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub grdItems_InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try
            ' Rows with a shortage get a pink background, and a failed cell read is ignored so the
            ' row still shows.
            If CDbl(GetValue(e.Row, "NEDOSTAJE")) > 0 Then e.Row.Appearance.BackColor = Color.MistyRose
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        ' There is nothing to filter until Check has bound a view.
        If m_dvRasp Is Nothing Then Exit Sub
        ' Quotes are doubled, and [, * and % are wrapped in brackets, so the typed text matches
        ' literally inside the LIKE pattern; 50% becomes 50[%].
        Dim sFind As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        ' An empty search clears the filter; otherwise a row matches when the text appears in its
        ' name or its code.
        m_dvRasp.RowFilter = If(sFind = "", "", "NAZIV LIKE '%" & sFind & "%' OR CODE LIKE '%" & sFind & "%'")
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
    End Sub

End Class
