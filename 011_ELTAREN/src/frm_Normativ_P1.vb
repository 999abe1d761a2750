''' <summary>
''' Card of a normative of type 1 (MAT_Nornativ): title, the article it makes, description and its materials
''' (DT_ARTIKLI; the QUANTITY column is edited in the grid). Dodaj picks an article and adds it with quantity 1,
''' Obriši removes the active row, Snimi stores the header and the changed quantities. The operations card
''' (frm_Normativ_P2_Operacije) inherits this card and lists DT_OPERACIJE instead.
''' </summary>
Public Class frm_Normativ_P1

    ''' <summary>
    ''' Set whenever the header or an item is stored; frm_NormativList reads it to decide whether to
    ''' reload.
    ''' </summary>
    Public ISChanged As Boolean = False
    Public m_Normativ As MAT_Nornativ
    Protected m_Mode As Integer

    Public Sub New(ByVal oNormativ As MAT_Nornativ, ByVal iMode As Integer)
        InitializeComponent()
        m_Mode = iMode
        ' LoadData binds the header fields and the items grid.
        LoadData(oNormativ)
    End Sub

    Public Sub LoadData(ByVal oNormativ As MAT_Nornativ)
        m_Normativ = oNormativ
        txtNaslov.Text = oNormativ.NASLOV
        txtArtikal.Text = oNormativ.ARTIKAL_NAZIV
        txtOpis.Text = oNormativ.OPIS
        ' ItemsTable is overridable, so the operations card binds its own table here.
        grdItems.DataSource = ItemsTable()
        ' An ID above 0 marks a stored normative; 0 gives the "Novi normativ" title.
        Me.Text = If(oNormativ.ID > 0, "Normativ " & oNormativ.NASLOV, "Novi normativ")
    End Sub

    ''' <summary>Shows the item columns with their captions (the rest hidden); only the quantity is edited.</summary>
    Protected Overridable Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        GridSettingsColors(grdItems, True)
        ' Clicking a cell starts editing with its text selected.
        grdItems.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        GridSettingsColumns(grdItems, "CODE", "Šifra", 80, 0)
        GridSettingsColumns(grdItems, "NAZIV", "Naziv", 250, 1)
        GridSettingsColumns(grdItems, "JED_MJERE", "Jed.", 40, 2)
        GridSettingsColumns(grdItems, "QUANTITY", "Kol.", 60, 3, Infragistics.Win.HAlign.Right, "#,##0.00")
        ' Only QUANTITY is editable. The Exists check keeps the layout from failing when the bound
        ' table has no such column.
        If grdItems.DisplayLayout.Bands(0).Columns.Exists("QUANTITY") Then grdItems.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
    End Sub

    Protected Overridable Function ItemsTable() As DataTable
        Return m_Normativ.DT_ARTIKLI
    End Function

    Protected Overridable Sub AddItem()
        ' The item is written straight to the database, not to the bound table. The caller then
        ' refreshes the normative and rebinds the grid.
        Dim frm As New frm_FIN_ArticleList(True)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso frm.CHOSED_ID > 0 Then
            Dim oItem As New PRO_NormativArticalItem
            ' Needs a stored header ID, which btnAddItem_Click secures by saving a new header
            ' first.
            oItem.NORNATIV_ID = m_Normativ.ID
            oItem.ARTIKAL_ID = frm.CHOSED_ID
            oItem.COUNT = 1
            oItem.Insert()
        End If
        frm.Dispose()
    End Sub

    Protected Overridable Sub DeleteItem(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow)
        ' The item is built from the grid row and deleted in the database; the caller rebinds
        ' afterwards.
        Dim oItem As New PRO_NormativArticalItem(oRow)
        oItem.Delete()
    End Sub

    Protected Overridable Sub SaveItems()
        ' Only Modified rows are written, that is, quantities edited in the grid; added and
        ' removed items were stored when they changed.
        Dim dt As DataTable = ItemsTable()
        ' A missing table means there is nothing to store.
        If dt Is Nothing Then Exit Sub
        For Each oRow As DataRow In dt.Rows
            If oRow.RowState = DataRowState.Modified Then
                ' The header ID is passed with the row, so each update stays tied to this
                ' normative.
                Dim oItem As New PRO_NormativArticalItem(oRow, m_Normativ.ID)
                oItem.Update()
            End If
        Next
    End Sub

    ''' <summary>Stores the header; False when a field is missing (message shown).</summary>
    Private Function SaveHeader() As Boolean
        ' A blank or whitespace-only title stops the save and puts the cursor in the title box.
        If txtNaslov.Text.Trim = "" Then
            MessageBox.Show("Upišite naslov normativa.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtNaslov.Focus()
            Return False
        End If
        m_Normativ.NASLOV = txtNaslov.Text.Trim
        m_Normativ.OPIS = txtOpis.Text.Trim
        ' An ID above 0 updates the stored normative; otherwise it is inserted.
        If m_Normativ.ID > 0 Then m_Normativ.Update() Else m_Normativ.Insert()
        ISChanged = True
        Return True
    End Function

    Private Sub btnListArtikal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListArtikal.Click
        Try
            Dim frm As New frm_FIN_ArticleList(True)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso frm.CHOSED_ID > 0 Then
                ' The chosen article is set only on the object; it reaches the database with the
                ' next header save.
                m_Normativ.ARTIKAL_ID = frm.CHOSED_ID
                m_Normativ.ARTIKAL_NAZIV = frm.CHOSED_NAME
                txtArtikal.Text = frm.CHOSED_NAME
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnAddItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddItem.Click
        Try
            ' A new normative is stored before its first item, so the item has a header ID. A
            ' missing title stops the add.
            If m_Normativ.ID = 0 AndAlso Not SaveHeader() Then Exit Sub
            AddItem()
            ISChanged = True
            ' The normative is reloaded and its table rebound, so the new item shows in the grid.
            m_Normativ.Refresh()
            grdItems.DataSource = ItemsTable()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDeleteItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDeleteItem.Click
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub
            ' Only a Yes answer deletes; any other answer leaves the item.
            If MessageBox.Show("Obrisati odabranu stavku?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            DeleteItem(grdItems.ActiveRow)
            ISChanged = True
            m_Normativ.Refresh()
            grdItems.DataSource = ItemsTable()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            ' Quantities are stored before the title check, so they stay saved even when a missing
            ' title keeps the window open.
            SaveItems()
            If Not SaveHeader() Then Exit Sub
            ' The card closes only after the header has been stored.
            Me.Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
