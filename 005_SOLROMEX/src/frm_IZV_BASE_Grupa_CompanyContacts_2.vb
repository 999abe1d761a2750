' Loads all groups into cmbGrupa on Load and, for the selected group, its companies and contacts
' from GRUPA_CompanyContacts_GetByGroupID. Each group change requeries. In choose mode the caller
' reads CHOSED_ROWS after OK, and frm_CAMP_Campaign turns them into campaign items.
Imports DRATATO

''' <summary>
''' The companies and contacts of a group (BUSSINESS), with their postal addresses. In choose mode
''' OK hands back the selected rows (all when none is selected) in CHOSED_ROWS.
''' </summary>
Public Class frm_IZV_BASE_Grupa_CompanyContacts_2

    Public CHOSED_ROWS As Infragistics.Win.UltraWinGrid.SelectedRowsCollection
    Private m_bChose As Boolean

    Public Sub New(ByVal bChose As Boolean)
        InitializeComponent()
        m_bChose = bChose
        btnChose.Visible = bChose
        ' Outside choose mode the cancel button serves as the form's close button.
        btnCancel.Text = If(bChose, "Odustani", "Zatvori")
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
            cmbGrupa.DataSource = DL.BASE_BUSINESS_GetAll()
            cmbGrupa.DisplayMember = "NAME"
            cmbGrupa.ValueMember = "ID"
            ' The first group shows at once, because binding the combo to a non-empty table
            ' selects its first row, so RefreshData finds a value.
            RefreshData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub RefreshData()
        Try
            ' An empty group table leaves SelectedValue as Nothing, and the grid is cleared
            ' instead of queried.
            If cmbGrupa.SelectedValue Is Nothing Then
                grdItems.DataSource = Nothing
                lblCount.Text = "0"
                Exit Sub
            End If
            Dim DL As New DAL_DB_CAMPAIGN(G_ConString)
            ' SelectedValue is the ID column of BASE_BUSINESS_GetAll, passed on as the group ID.
            Dim dt As DataTable = DL.GRUPA_CompanyContacts_GetByGroupID(CInt(cmbGrupa.SelectedValue))
            grdItems.DataSource = dt
            lblCount.Text = CStr(dt.Rows.Count)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cmbGrupa_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbGrupa.SelectionChangeCommitted
        RefreshData()
    End Sub

    Private Sub btnChose_Click(sender As Object, e As EventArgs) Handles btnChose.Click
        ' With nothing selected, every row is selected, so OK on an untouched list hands back the
        ' whole group; with an empty grid, CHOSED_ROWS is an empty collection.
        If grdItems.Selected.Rows.Count = 0 Then
            For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In grdItems.Rows
                oRow.Selected = True
            Next
        End If
        ' This is a reference to the grid's own selection collection, not a copy;
        ' frm_CAMP_Campaign reads it before Dispose.
        CHOSED_ROWS = grdItems.Selected.Rows
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        GridSettingsColors(grdItems, True)
        GridSettingsColumns(grdItems, "CompanyName", "Firma", 200, 0)
        GridSettingsColumns(grdItems, "Kontakt", "Kontakt", 150, 1)
        GridSettingsColumns(grdItems, "ADDRES_STREET", "Adresa", 150, 2)
        GridSettingsColumns(grdItems, "ADDRES_POSTALCODE", "Pošta", 60, 3)
        GridSettingsColumns(grdItems, "ADDRESS_CITY", "Mjesto", 100, 4)
        GridSettingsColumns(grdItems, "EMAIL", "E-mail", 120, 5)
        grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
    End Sub
End Class
