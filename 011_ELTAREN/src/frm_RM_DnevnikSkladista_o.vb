' Loads the warehouse documents of a period through frm_BASE_DB_Get, action 601, which runs
' modally and hands back a DataTable or an error message. m_Filter carries the dates, search text
' and warehouse into each load. LoadData first copies the date pickers and search box into it, so
' every reload uses what is on screen. Loads run on Load, on Find, on Enter in the search box,
' after another warehouse is picked, and after a document opened by double-click reports a change;
' typing alone does not filter.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Warehouse journal: the warehouse documents of a period (frm_BASE_DB_Get 601, RM_DNEVNIK_SKLADISTA_Get_By_Filter),
''' narrowed by warehouse, document type (DOKUMENT_ID) and a search text. In select mode OK hands back the active
''' document in CHOSED_ID (SDZ_ID) and CHOSED_NAME (its number SDZ_LABEL; callers also read grdItems.ActiveRow); otherwise a double-click opens it.
''' </summary>
Public Class frm_RM_DnevnikSkladista_o

    Public CHOSED_ID As Integer
    Public CHOSED_NAME As String = ""

    Private m_Filter As BASE_FILTER
    Private m_bSelectMode As Boolean
    Private m_iSkladisteTypes As Integer

    ''' <param name="iSkladisteTypes">the warehouse list type offered when another warehouse is chosen</param>
    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean, ByVal iSkladisteTypes As Integer)
        InitializeComponent()
        ' A passed filter is kept as the same object, so the dates, search text and warehouse that
        ' LoadData writes into it are also seen by the caller.
        m_Filter = If(oFilter, New BASE_FILTER)
        m_bSelectMode = bSelectMode
        m_iSkladisteTypes = iSkladisteTypes
        btnOK.Visible = bSelectMode
        If Not bSelectMode Then btnCANCEL.Text = "Zatvori"
        ' Missing dates default to the current year so far: DateFrom becomes 1 January of this
        ' year and DateTo comes from DateToMaxHour(Now).
        If m_Filter.DateTo = Date.MinValue Then m_Filter.DateTo = DateToMaxHour(Now)
        If m_Filter.DateFrom = Date.MinValue Then m_Filter.DateFrom = New Date(Now.Year, 1, 1)
        dtDate.Value = m_Filter.DateFrom
        dtDateTo.Value = m_Filter.DateTo
        txtFind.Text = m_Filter.FindString
        lblSkladiste.Text = m_Filter.SKLADISTE
    End Sub

    Private Sub LoadData()
        Try
            m_Filter.DateFrom = dtDate.Value.Date
            m_Filter.DateTo = DateToMaxHour(dtDateTo.Value)
            ' A reversed range only shows a message, and the grid keeps the rows of the last good
            ' load.
            If m_Filter.DateFrom > m_Filter.DateTo Then
                MessageBox.Show("Datum od je veći od datuma do!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            m_Filter.FindString = txtFind.Text.Trim
            Dim frm As New frm_BASE_DB_Get
            frm.SetAction(601, m_Filter)
            frm.ShowDialog()
            ' On failure the previous rows stay bound and only the message from the load is shown.
            If frm.isOK Then
                grdItems.DataSource = CType(frm.ResObj, DataTable)
                ' The first row is activated so OK can return it without a click. An empty result
                ' leaves no active row, and OK then does nothing.
                If grdItems.Rows.Count > 0 Then grdItems.Rows(0).Activate()
            Else
                SHOW_EXCEPTION_MESSAGE(frm.m_bw_ErrMess)
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            GridSettingsColors(grdItems, True)
            ' All columns start hidden and only the nine named ones are shown, in the given order,
            ' so any other column the query adds stays out of view. SDZ_ID stays hidden but is
            ' still read by OK and double-click.
            For Each oCol As UltraGridColumn In e.Layout.Bands(0).Columns
                oCol.Hidden = True
            Next
            GridSettingsColumns(grdItems, "SDZ_LABEL", "Broj", 80, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "SD_NAZIV", "Dokument", 140, 1, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "SDZ_DATE_DOCUMENT", "Datum", 90, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "SKL_NAME", "Skladište", 140, 3, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "CompanyName", "Partner", 180, 4, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "SDZ_PARTNER_DOCUMENT_NAME", "Dokument partnera", 120, 5, HAlign.Left, Nothing)
            GridSettingsColumns(grdItems, "NV", "Nabavna vrijednost", 110, 6, HAlign.Right, Nothing)
            GridSettingsColumns(grdItems, "MV", "Prodajna vrijednost", 110, 7, HAlign.Right, Nothing)
            GridSettingsColumns(grdItems, "SDZ_DESCRIPTION", "Opis", 200, 8, HAlign.Left, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnListaSkladista_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListaSkladista.Click
        Dim frm As New frm_RM_SkladisteLista(True, m_iSkladisteTypes)
        ' Only a confirmed pick changes the warehouse. The new choice is written into the filter
        ' and the list is reloaded at once.
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            m_Filter.SKLADISTE_ID = frm.CHOSED_ID
            m_Filter.SKLADISTE = frm.CHOSED_NAME
            lblSkladiste.Text = frm.CHOSED_NAME
            LoadData()
        End If
        frm.Dispose()
    End Sub

    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFind.Click
        LoadData()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' With no active row nothing is returned and the dialog stays open.
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        CHOSED_ID = CInt(GetValue(grdItems.ActiveRow, "SDZ_ID"))
        CHOSED_NAME = GetStringValue(grdItems.ActiveRow, "SDZ_LABEL")
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub grdItems_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdItems.DoubleClick
        If m_bSelectMode Then
            btnOK_Click(Nothing, Nothing)
        ElseIf grdItems.ActiveRow IsNot Nothing Then
            ' A document changed in its form is shown changed after a reload.
            If Show_RM_DocumentDetail(CInt(GetValue(grdItems.ActiveRow, "SDZ_ID"))) Then LoadData()
        End If
    End Sub

    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtFind.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter runs a full reload with the current text rather than filtering the rows
            ' already shown.
            LoadData()
            e.Handled = True
        End If
    End Sub

    Private Sub frm_RM_DnevnikSkladista_o_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
        panFind.BackColor = Var_Color_PanelBackground
        LoadData()
    End Sub

End Class
