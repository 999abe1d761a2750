''' <summary>
''' List and picker of partners (companies). In choose mode OK hands back the active company in the
''' CHOSED_ fields and the selected rows in CHOSED_ROWS (several when bMultiSelect); otherwise the
''' list adds and opens companies. Typing filters by name, OIB, town and address. iMode is the
''' caller's kind of list; every kind lists all partners.
''' </summary>
Public Class frm_BASE_CompanyList

    ''' <summary>
    ''' The CHOSED_ fields are filled only by btnChose_Click, so after Cancel they keep their
    ''' defaults: 0 for numbers and "" for strings.
    ''' </summary>
    Public CHOSED_COMPANY_ID As Integer
    Public CHOSED_COMPANY_NAME As String = ""
    Public CHOSED_COMPANY_OIB As String = ""
    Public CHOSED_COMPANY_ADDRESS As String = ""
    Public CHOSED_COMPANY_RABAT As Double
    Public CHOSED_COMPANY_ODGODA_PLACANJA As Integer
    ''' <summary>Head company of the chosen company when it is a site (podružnica), else 0.</summary>
    Public HEAD_COMPANY_ID As Integer
    ''' <summary>
    ''' This holds the grid's own selected-rows collection, not a snapshot of it.
    ''' </summary>
    Public CHOSED_ROWS As Infragistics.Win.UltraWinGrid.SelectedRowsCollection

    Private m_bChoseForm As Boolean
    Private m_dvResult As DataView

    ''' <summary>
    ''' iMode is accepted but not stored. bChoseForm shows the OK/Cancel panel and hides Close, and
    ''' bMultiSelect switches the grid to Extended selection and shows the select-all box.
    ''' </summary>
    Public Sub New(ByVal iMode As Integer, ByVal bChoseForm As Boolean, Optional ByVal bMultiSelect As Boolean = False)
        InitializeComponent()
        m_bChoseForm = bChoseForm
        pan2.Visible = bChoseForm
        btnClose.Visible = Not bChoseForm
        cbSelectAll.Visible = bMultiSelect
        grdItems.DisplayLayout.Override.SelectTypeRow = If(bMultiSelect, Infragistics.Win.UltraWinGrid.SelectType.Extended, Infragistics.Win.UltraWinGrid.SelectType.Single)
    End Sub

    Private Sub frm_BASE_CompanyList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pan1.BackColor = Var_Color_PanelBackground
        RefreshData()
    End Sub

    ''' <summary>
    ''' Reloads all partners (also into the shared G_Companies) and applies the search text again.
    ''' </summary>
    Public Sub RefreshData()
        Try
            Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
            ' G_Companies is shared beyond this form, so every refresh here also replaces the
            ' table that other code sees.
            G_Companies = DL.BASE_GetAllCompanies()
            m_dvResult = New DataView(G_Companies)
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SetFilter()
        If m_dvResult Is Nothing Then Exit Sub
        ' Quotes are doubled for the filter string literal, and [, % and * are wrapped in brackets
        ' so they match literally in LIKE. Brackets are escaped first, so the brackets that the
        ' later replacements add are not escaped again: "a%" becomes "a[%]" and "[x" becomes
        ' "[[]x".
        Dim s As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]")
        If s = "" Then
            m_dvResult.RowFilter = ""
        Else
            ' The search text may match anywhere inside any of the four columns.
            m_dvResult.RowFilter = String.Format("CompanyName LIKE '%{0}%' OR OIB LIKE '%{0}%' OR ADDRESS_CITY LIKE '%{0}%' OR ADDRES_STREET LIKE '%{0}%'", s)
        End If
        grdItems.DataSource = m_dvResult
        ' The count shown is that of the filtered rows, not of all partners.
        lblCount.Text = CStr(m_dvResult.Count)
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ElseIf e.KeyCode = Keys.Enter AndAlso m_bChoseForm Then
            btnChose_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F5 OrElse e.KeyCode = Keys.Insert Then
            btnADD_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnChose_Click(sender As Object, e As EventArgs) Handles btnChose.Click
        ' The choice is taken from the active row, so a selection with no active row is rejected.
        If grdItems.ActiveRow Is Nothing Then
            MessageBox.Show("Odaberite partnera!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = grdItems.ActiveRow
        CHOSED_COMPANY_ID = CInt(GetValue(oRow, "COMPANY_ID"))
        CHOSED_COMPANY_NAME = GetStringValue(oRow, "CompanyName")
        CHOSED_COMPANY_OIB = GetStringValue(oRow, "OIB")
        ' The address is joined as "street, postcode town", and then spaces and commas are trimmed
        ' from both ends. With an empty street, ", 21000 Split" becomes "21000 Split".
        CHOSED_COMPANY_ADDRESS = (GetStringValue(oRow, "ADDRES_STREET") & ", " & GetStringValue(oRow, "ADDRES_POSTALCODE") & " " & GetStringValue(oRow, "ADDRESS_CITY")).Trim(" "c, ","c)
        ' If supplies 0 when the grid value is Nothing.
        CHOSED_COMPANY_RABAT = CDbl(If(GetValue(oRow, "COMP_RABAT"), 0))
        CHOSED_COMPANY_ODGODA_PLACANJA = CInt(If(GetValue(oRow, "COMP_ODGODA_PLACANJA"), 0))
        HEAD_COMPANY_ID = CInt(If(GetValue(oRow, "HEAD_COMPANY_ID"), 0))
        ' When nothing is selected, the active row is selected first, so CHOSED_ROWS holds at
        ' least the chosen row.
        If grdItems.Selected.Rows.Count = 0 Then oRow.Selected = True
        CHOSED_ROWS = grdItems.Selected.Rows
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        RefreshData()
    End Sub

    Private Sub btnADD_Click(sender As Object, e As EventArgs) Handles btnADD.Click
        Try
            ' No partner can be added while the year is closed.
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm As New frm_BASE_Company_FOOL(m_bChoseForm)
            frm.SetMode(G_enumFormMode.CREATE_NEW_RECORD)
            frm.ShowDialog()
            If frm.IsChanged Then
                RefreshData()
                ' After a save the list is reloaded, and the new partner is selected by the ID the
                ' card assigned to it.
                GridRowSelect(grdItems, frm.m_Company.Company_ID, "COMPANY_ID")
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDetail_Click(sender As Object, e As EventArgs) Handles btnDetail.Click
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub
            Dim iID As Integer = CInt(GetValue(grdItems.ActiveRow, "COMPANY_ID"))
            ' The list is reloaded and the row selected again only when ShowCompanyDetail returns
            ' an object.
            If ShowCompanyDetail(iID) IsNot Nothing Then
                RefreshData()
                GridRowSelect(grdItems, iID, "COMPANY_ID")
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbSelectAll_CheckedChanged(sender As Object, e As EventArgs) Handles cbSelectAll.CheckedChanged
        ' Every row in the grid is selected or deselected to match the box.
        For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In grdItems.Rows
            oRow.Selected = cbSelectAll.Checked
        Next
    End Sub

    Private Sub grdItems_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        ' A double click picks the row in choose mode and opens its card otherwise.
        If m_bChoseForm Then btnChose_Click(Nothing, Nothing) Else btnDetail_Click(Nothing, Nothing)
    End Sub

    Private Sub grdItems_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        ' Column order follows the fifth argument, from 0 for the name to 6 for the e-mail.
        GridSettingsColors(grdItems, True)
        GridSettingsColumns(grdItems, "CompanyName", "Naziv", 250, 0, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "OIB", "OIB", 100, 1, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "ADDRES_STREET", "Adresa", 160, 2, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "ADDRES_POSTALCODE", "Pošt. broj", 70, 3, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "ADDRESS_CITY", "Grad", 110, 4, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "PHONE", "Telefon", 100, 5, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "EMAIL", "E-mail", 140, 6, Infragistics.Win.HAlign.Left, Nothing)
    End Sub
End Class
