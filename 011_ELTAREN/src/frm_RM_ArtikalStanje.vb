' Shows one article's current quantity per warehouse. LoadData runs from Load and asks for the
' warehouse list. For each warehouse it then fetches the whole stock list and sums only the rows
' of the filter's article into a three-column table bound to the grid. Both buttons read SKL_ID
' and SKL_NAME of the active row. Kartica builds a new filter from the article and that warehouse,
' while OK in picker mode stores them in the public fields and ends the dialog.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Stock of one article (filter's ARTIKL_ID) in every warehouse today: the warehouses (MAT_SKLADISTE_GetAll)
''' with the article's quantity from RM_STANJE_BY_FILTER_NO_NABAVA (action 624) of each. Kartica opens the
''' article's card in the chosen warehouse; as a picker Odaberi gives CHOSED_SKL_ID / CHOSED_SKL_NAME.
''' </summary>
Public Class frm_RM_ArtikalStanje

    Public CHOSED_SKL_ID As Integer
    Public CHOSED_SKL_NAME As String = ""
    Private m_Filter As BASE_FILTER
    Private m_IsChoseForm As Boolean

    Public Sub New(ByVal bIsChoseForm As Boolean, ByVal oFilter As BASE_FILTER)
        InitializeComponent()
        m_IsChoseForm = bIsChoseForm
        ' A Nothing filter is replaced by an empty one, so the label and LoadData can read its
        ' fields without a null check.
        m_Filter = If(oFilter, New BASE_FILTER)
        btnOK.Visible = bIsChoseForm
        lblArtikl.Text = m_Filter.SIFRA & " " & m_Filter.ARTIKL
    End Sub

    Private Sub LoadData()
        Try
            Dim dt As New DataTable
            dt.Columns.Add("SKL_ID", GetType(Integer))
            dt.Columns.Add("SKL_NAME", GetType(String))
            dt.Columns.Add("STANJE", GetType(Double))
            Dim oSkl As New DAL_DB_SKLADISTA(G_ConString)
            For Each rSkl As DataRow In oSkl.MAT_SKLADISTE_GetAll.Rows
                Dim f As New BASE_FILTER
                f.SKLADISTE_ID = CInt(GetValue(rSkl, "SKL_ID"))
                f.DateFrom = DateToMaxHour(Now)
                ' Several rows of the same article in one warehouse are summed (2.5 and 1.5 give
                ' 4). With no row the warehouse still gets a row with 0, so every warehouse
                ' returned by MAT_SKLADISTE_GetAll appears.
                Dim dStanje As Double = 0
                For Each r As DataRow In oSkl.RM_STANJE_BY_FILTER_NO_NABAVA(f).Rows
                    If CInt(GetValue(r, "ART_ID")) = m_Filter.ARTIKL_ID Then dStanje += CDbl(GetValue(r, "STANJE"))
                Next
                dt.Rows.Add(f.SKLADISTE_ID, GetStringValue(rSkl, "SKL_NAME"), dStanje)
            Next
            grdItems.DataSource = dt
        Catch ex As Exception
            ' A failure in either query leaves the grid unbound and only shows the message.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            GridSettingsColumns(grdItems, "SKL_ID", "ID", 50, 0, HAlign.Right, Nothing)
            GridSettingsColumns(grdItems, "SKL_NAME", "Skladište", 250, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "STANJE", "Stanje", 100, 2, HAlign.Right, "#,##0.00")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnKartica_Click(sender As Object, e As EventArgs) Handles btnKartica.Click
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        Dim f As New BASE_FILTER
        f.ARTIKL_ID = m_Filter.ARTIKL_ID
        f.ARTIKL = m_Filter.ARTIKL
        f.SKLADISTE_ID = CInt(GetValue(grdItems.ActiveRow, "SKL_ID"))
        f.SKLADISTE = GetStringValue(grdItems.ActiveRow, "SKL_NAME")
        Dim frm As New frm_RM_IZV_KarticaArtikla(f, False)
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' This handler is also bound to the grid's double-click, so outside picker mode a double-click
    ''' opens the card instead of choosing.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click, grdItems.DoubleClick
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        If Not m_IsChoseForm Then
            btnKartica_Click(Nothing, Nothing)
            Exit Sub
        End If
        CHOSED_SKL_ID = CInt(GetValue(grdItems.ActiveRow, "SKL_ID"))
        CHOSED_SKL_NAME = GetStringValue(grdItems.ActiveRow, "SKL_NAME")
        ' Setting DialogResult closes the modal dialog; the caller then reads CHOSED_SKL_ID and
        ' CHOSED_SKL_NAME.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Me.Close()
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        panTop.BackColor = Var_Color_PanelBackground
        panBottom.BackColor = Var_Color_PanelBackground
        LoadData()
    End Sub

End Class
