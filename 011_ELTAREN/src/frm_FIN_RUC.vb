Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Margin (RUC) and stock check of a document's items (bill, offer, service order): for each item the purchase price
''' and the stock of the document's warehouse (FIN_ARTIKLI_GetByID), the sale value after discount and the margin.
''' m_IS_COUNT_OK is False when a goods item has less on stock than the document takes (services are not counted),
''' m_IS_MARZA_OK is False when an item sells below its purchase price. Both are known right after the constructor,
''' so the closing of a bill can check them without showing the form (bCheckOnly). With bEnableEdit the purchase
''' price of a row may be corrected; the document's rows get PRICE_NABAVA and RUC_TOTAL when it is saved.
''' </summary>
Public Class frm_FIN_RUC

    Public m_IS_COUNT_OK As Boolean = True
    Public m_IS_MARZA_OK As Boolean = True

    Private m_dtDocument As DataTable
    Private m_SkladisteID As Integer
    Private m_EnableEdit As Boolean
    Private m_OnlyProblems As Boolean
    Private m_dtRUC As DataTable

    Public Sub New(ByVal oBill As FIN_Bill, ByVal bEnableEdit As Boolean, Optional ByVal bOnlyProblems As Boolean = False, Optional ByVal bCheckOnly As Boolean = False)
        InitializeComponent()
        Start(oBill.dtImput, oBill.SKLADISTE_ID, bEnableEdit, bOnlyProblems)
    End Sub

    Public Sub New(ByVal oOffer As FIN_Offer, ByVal bEnableEdit As Boolean, Optional ByVal bOnlyProblems As Boolean = False, Optional ByVal bCheckOnly As Boolean = False)
        InitializeComponent()
        Start(oOffer.dtImput, oOffer.SKLADISTE_ID, bEnableEdit, bOnlyProblems)
    End Sub

    ''' <summary>A service order takes its items from the service warehouse of the settings.</summary>
    Public Sub New(ByVal oNalog As SER_Nalog, ByVal bEnableEdit As Boolean, Optional ByVal bOnlyProblems As Boolean = False, Optional ByVal bCheckOnly As Boolean = False)
        InitializeComponent()
        Start(oNalog.dtImput, G_Postavke_DB.SER_SKLADISTE_ID, bEnableEdit, bOnlyProblems)
    End Sub

    Private Sub Start(ByVal dtDocument As DataTable, ByVal iSkladisteID As Integer, ByVal bEnableEdit As Boolean, ByVal bOnlyProblems As Boolean)
        m_dtDocument = dtDocument
        m_SkladisteID = iSkladisteID
        m_EnableEdit = bEnableEdit
        m_OnlyProblems = bOnlyProblems
        btnOK.Visible = bEnableEdit
        Try
            Calculate()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Shared Function Num(ByVal o As Object) As Double
        If o Is Nothing OrElse o Is DBNull.Value Then Return 0
        Try
            Return CDbl(o)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Builds one row per document item (deleted rows and rows without an article are left out) and sets the two flags.
    ''' The stock is compared with the quantity of all the document's rows of that article together.
    ''' </summary>
    Private Sub Calculate()
        m_dtRUC = New DataTable("RUC")
        With m_dtRUC.Columns
            .Add("ROW_INDEX", GetType(Integer))
            .Add("ARTIKAL_ID", GetType(Integer))
            .Add("CODE", GetType(String))
            .Add("NAZIV", GetType(String))
            .Add("JED_MJERE", GetType(String))
            .Add("IS_USLUGA", GetType(Boolean))
            .Add("QUANTITY", GetType(Double))
            .Add("STANJE", GetType(Double))
            .Add("PRICE_NABAVA", GetType(Double))
            .Add("PRICE_RABAT", GetType(Double))
            .Add("NABAVNI_IZNOS", GetType(Double))
            .Add("PRODAJNI_IZNOS", GetType(Double))
            .Add("RUC_TOTAL", GetType(Double))
            .Add("RUC_PERCENT", GetType(Double))
            .Add("COUNT_OK", GetType(Boolean))
        End With
        m_IS_COUNT_OK = True
        m_IS_MARZA_OK = True
        If m_dtDocument Is Nothing Then Exit Sub

        Dim oArticles As New Dictionary(Of Integer, FIN_Artical)
        Dim oQuantities As New Dictionary(Of Integer, Double)
        For i As Integer = 0 To m_dtDocument.Rows.Count - 1
            Dim r As DataRow = m_dtDocument.Rows(i)
            If r.RowState = DataRowState.Deleted Then Continue For
            If m_dtDocument.Columns.Contains("DELETED") AndAlso CBool(If(GetValue(r, "DELETED"), False)) Then Continue For
            Dim iArtID As Integer = CInt(Num(GetValue(r, "ARTIKAL_ID")))
            If iArtID <= 0 Then Continue For
            If Not oArticles.ContainsKey(iArtID) Then oArticles.Add(iArtID, New FIN_Artical(iArtID, Math.Max(m_SkladisteID, 0)))
            Dim oArt As FIN_Artical = oArticles(iArtID)

            Dim dQuantity As Double = Num(GetValue(r, "QUANTITY"))
            Dim dPrice As Double
            If m_dtDocument.Columns.Contains("PRICE_RABAT") AndAlso GetValue(r, "PRICE_RABAT") IsNot Nothing Then
                dPrice = Num(GetValue(r, "PRICE_RABAT"))
            Else
                dPrice = Num(GetValue(r, "PRICE")) * (1 - Num(GetValue(r, "RABAT")) / 100)
            End If
            ' A purchase price already on the row (typed in here before) wins over the article's.
            Dim dNabava As Double = oArt.PRICE_NABAVA
            If m_dtDocument.Columns.Contains("PRICE_NABAVA") AndAlso Num(GetValue(r, "PRICE_NABAVA")) <> 0 Then dNabava = Num(GetValue(r, "PRICE_NABAVA"))

            Dim bUsluga As Boolean = oArt.IS_USLUGA
            If oQuantities.ContainsKey(iArtID) Then oQuantities(iArtID) += dQuantity Else oQuantities.Add(iArtID, dQuantity)

            Dim n As DataRow = m_dtRUC.NewRow
            n("ROW_INDEX") = i
            n("ARTIKAL_ID") = iArtID
            n("CODE") = If(oArt.SIFRA, "")
            n("NAZIV") = If(GetValue(r, "NAZIV"), oArt.NAZIV)
            n("JED_MJERE") = If(oArt.MJERA, "")
            n("IS_USLUGA") = bUsluga
            n("QUANTITY") = dQuantity
            n("STANJE") = oArt.ART_COUNT_ON_SKLADISTE
            n("PRICE_NABAVA") = dNabava
            n("PRICE_RABAT") = dPrice
            SetAmounts(n)
            m_dtRUC.Rows.Add(n)
        Next

        ' The stock check needs the whole quantity of an article on the document.
        For Each n As DataRow In m_dtRUC.Rows
            Dim bOK As Boolean = CBool(n("IS_USLUGA")) OrElse oArticles(CInt(n("ARTIKAL_ID"))).ART_COUNT_ON_SKLADISTE >= oQuantities(CInt(n("ARTIKAL_ID")))
            n("COUNT_OK") = bOK
            If Not bOK Then m_IS_COUNT_OK = False
            If CDbl(n("RUC_TOTAL")) < 0 Then m_IS_MARZA_OK = False
        Next
        m_dtRUC.AcceptChanges()

        Dim dv As New DataView(m_dtRUC)
        If m_OnlyProblems Then dv.RowFilter = "COUNT_OK = false OR RUC_TOTAL < 0"
        grdItems.DataSource = dv
        ShowTotals()
    End Sub

    ''' <summary>Purchase and sale value, margin and margin percent (of the purchase value) of one row.</summary>
    Private Shared Sub SetAmounts(ByVal n As DataRow)
        Dim dQuantity As Double = CDbl(n("QUANTITY"))
        Dim dNabavni As Double = Math.Round(dQuantity * CDbl(n("PRICE_NABAVA")), 2)
        Dim dProdajni As Double = Math.Round(dQuantity * CDbl(n("PRICE_RABAT")), 2)
        n("NABAVNI_IZNOS") = dNabavni
        n("PRODAJNI_IZNOS") = dProdajni
        n("RUC_TOTAL") = dProdajni - dNabavni
        n("RUC_PERCENT") = If(dNabavni <> 0, Math.Round((dProdajni - dNabavni) / dNabavni * 100, 2), 0)
    End Sub

    Private Sub ShowTotals()
        Dim dNabava As Double = 0, dProdaja As Double = 0
        For Each n As DataRow In m_dtRUC.Rows
            dNabava += CDbl(n("NABAVNI_IZNOS"))
            dProdaja += CDbl(n("PRODAJNI_IZNOS"))
        Next
        lblFind.Text = "Nabavna vrijednost: " & DoubleToString(dNabava) & "    Prodajna vrijednost (bez PDV-a): " & DoubleToString(dProdaja) &
                       "    RUC: " & DoubleToString(dProdaja - dNabava) &
                       If(dNabava <> 0, " (" & DoubleToString(Math.Round((dProdaja - dNabava) / dNabava * 100, 2)) & " %)", "")
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "CODE", "Šifra", 70, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "NAZIV", "Naziv", 220, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "JED_MJERE", "JM", 40, 2, HAlign.Center, Nothing)
            GridSettingsColumns(grdItems, "QUANTITY", "Količina", 70, 3, HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdItems, "STANJE", "Stanje", 70, 4, HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdItems, "PRICE_NABAVA", "Nabavna cijena", 90, 5, HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdItems, "PRICE_RABAT", "Prodajna cijena", 90, 6, HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdItems, "NABAVNI_IZNOS", "Nabavni iznos", 90, 7, HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdItems, "PRODAJNI_IZNOS", "Prodajni iznos", 90, 8, HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdItems, "RUC_TOTAL", "RUC", 80, 9, HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdItems, "RUC_PERCENT", "RUC %", 60, 10, HAlign.Right, "#,##0.00")
            For Each oCol As UltraGridColumn In grdItems.DisplayLayout.Bands(0).Columns
                oCol.CellActivation = If(m_EnableEdit And oCol.Key = "PRICE_NABAVA", Activation.AllowEdit, Activation.NoEdit)
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Rows short of stock are shown in red letters, rows sold below the purchase price on red.</summary>
    Private Sub grdItems_InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try
            e.Row.Appearance.ForeColor = If(CBool(GetValue(e.Row, "COUNT_OK")), Color.Black, Color.Red)
            e.Row.Appearance.BackColor = If(Num(GetValue(e.Row, "RUC_TOTAL")) < 0, Color.MistyRose, Color.White)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>A corrected purchase price recomputes its row, the totals and the margin flag.</summary>
    Private Sub grdItems_AfterCellUpdate(ByVal sender As Object, ByVal e As CellEventArgs) Handles grdItems.AfterCellUpdate
        Try
            If e.Cell.Column.Key <> "PRICE_NABAVA" Then Exit Sub
            Dim oView As DataRowView = TryCast(e.Cell.Row.ListObject, DataRowView)
            If oView Is Nothing Then Exit Sub
            SetAmounts(oView.Row)
            m_IS_MARZA_OK = True
            For Each n As DataRow In m_dtRUC.Rows
                If CDbl(n("RUC_TOTAL")) < 0 Then m_IS_MARZA_OK = False
            Next
            ShowTotals()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Writes the purchase prices and margins to the document's rows (columns PRICE_NABAVA, RUC_TOTAL).</summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            grdItems.UpdateData()
            If m_dtDocument IsNot Nothing AndAlso m_dtDocument.Columns.Contains("PRICE_NABAVA") Then
                For Each n As DataRow In m_dtRUC.Rows
                    Dim r As DataRow = m_dtDocument.Rows(CInt(n("ROW_INDEX")))
                    r("PRICE_NABAVA") = n("PRICE_NABAVA")
                    If m_dtDocument.Columns.Contains("RUC_TOTAL") Then r("RUC_TOTAL") = n("RUC_TOTAL")
                Next
            End If
            DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub frm_FIN_RUC_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
    End Sub

End Class
