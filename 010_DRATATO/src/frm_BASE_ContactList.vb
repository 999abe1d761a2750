''' <summary>
''' List and picker of contacts (persons): all contacts, or those of one company. In choose mode
''' OK hands back the active contact in the CHOSED_ fields and the selected rows in CHOSED_ROWS;
''' otherwise the list adds, opens and deletes contacts. Typing filters by name, company, phone,
''' e-mail and town.
''' </summary>
Public Class frm_BASE_ContactList

    ''' <summary>
    ''' The CHOSED_ fields are set only by btnChose_Click. After Cancel they keep their defaults.
    ''' </summary>
    Public CHOSED_CONTACT_ID As Guid
    Public CHOSED_CONTACT_NAME As String = ""
    Public CHOSED_CONTACT_MOBILE As String = ""
    Public CHOSED_CONTACT_MAIL As String = ""
    Public CHOSED_CONTACT_BIRTHDAY As Date
    Public CHOSED_COMPANY_ID As Integer
    Public CHOSED_COMPANY_NAME As String = ""
    Public CHOSED_ROWS As Infragistics.Win.UltraWinGrid.SelectedRowsCollection

    ''' <summary>
    ''' 0 means no company: all contacts are listed and the title carries no company name.
    ''' </summary>
    Protected m_CompanyID As Integer
    Protected m_CompanyName As String = ""
    ''' <summary>
    ''' In choose mode, Enter and double-click pick the contact instead of opening its detail.
    ''' </summary>
    Protected m_bChoseForm As Boolean = True
    Protected m_dvResult As DataView

    Public Sub New()
        InitializeComponent()
        ' The parameterless constructor opens the list in single-select choose mode.
        SetChoseMode(True, False)
    End Sub

    Public Sub New(ByVal bChoseForm As Boolean, ByVal bMultiSelect As Boolean)
        InitializeComponent()
        SetChoseMode(bChoseForm, bMultiSelect)
    End Sub

    Public Sub New(ByVal iCompanyID As Integer, ByVal sCompanyName As String, ByVal bChoseForm As Boolean)
        InitializeComponent()
        m_CompanyID = iCompanyID
        m_CompanyName = If(sCompanyName, "")
        SetChoseMode(bChoseForm, False)
    End Sub

    Private Sub SetChoseMode(ByVal bChoseForm As Boolean, ByVal bMultiSelect As Boolean)
        m_bChoseForm = bChoseForm
        ' Choose mode shows the pick panel and hides Close. Multi-select also shows Select all and
        ' switches the grid from Single to Extended row selection.
        pan2.Visible = bChoseForm
        btnClose.Visible = Not bChoseForm
        cbSelectAll.Visible = bMultiSelect
        grdItems.DisplayLayout.Override.SelectTypeRow = If(bMultiSelect, Infragistics.Win.UltraWinGrid.SelectType.Extended, Infragistics.Win.UltraWinGrid.SelectType.Single)
    End Sub

    Private Sub frm_BASE_ContactList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblTitle.Text = If(m_CompanyID > 0, "Kontakti: " & m_CompanyName, "Kontakti")
        pan1.BackColor = Var_Color_PanelBackground
        RefreshData()
    End Sub

    ''' <summary>
    ''' Reloads the contacts (of m_CompanyID when set) and applies the search text again.
    ''' </summary>
    Public Sub RefreshData()
        Try
            Dim oFilter As New BASE_FILTER
            oFilter.CompanyID = m_CompanyID
            Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
            ' A new view is built on each refresh, which drops the old row filter, so SetFilter
            ' reapplies the search text from txtFind.
            m_dvResult = New DataView(DL.BASE_Contacts_GetByFilter(oFilter))
            grdItems.DataSource = m_dvResult
            SetFilter()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SetFilter()
        If m_dvResult Is Nothing Then Exit Sub
        ' Escapes the text for a LIKE filter: quotes are doubled, and [, % and * are wrapped in
        ' brackets so they match literally. For example, "50%" becomes "50[%]". The bracket is
        ' replaced first, so brackets added by the later replacements are not escaped again.
        Dim s As String = txtFind.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]")
        If s = "" Then
            m_dvResult.RowFilter = ""
        Else
            ' The text is matched anywhere in any of the five columns, with wildcards on both
            ' sides.
            m_dvResult.RowFilter = String.Format("Kontakt LIKE '%{0}%' OR CompanyName LIKE '%{0}%' OR PHONE_MOBILE LIKE '%{0}%' OR EMAIL LIKE '%{0}%' OR PRIMARY_ADDRESS_CITY LIKE '%{0}%'", s)
        End If
        grdItems.DataSource = m_dvResult
        ' The count shows the rows left after filtering.
        lblCount.Text = CStr(m_dvResult.Count)
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        SetFilter()
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape cancels in both modes. Enter picks only in choose mode. F5 or Insert adds only
        ' while the add button is visible.
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ElseIf e.KeyCode = Keys.Enter AndAlso m_bChoseForm Then
            btnChose_Click(Nothing, Nothing)
        ElseIf (e.KeyCode = Keys.F5 OrElse e.KeyCode = Keys.Insert) AndAlso btnADD.Visible Then
            btnADD_Click(Nothing, Nothing)
        End If
    End Sub

    Protected Overridable Sub btnChose_Click(sender As Object, e As EventArgs) Handles btnChose.Click
        If grdItems.ActiveRow Is Nothing Then
            MessageBox.Show("Odaberite kontakt!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = grdItems.ActiveRow
        CHOSED_CONTACT_ID = GetValue(oRow, "ID")
        CHOSED_CONTACT_NAME = GetStringValue(oRow, "Kontakt")
        CHOSED_CONTACT_MOBILE = GetStringValue(oRow, "PHONE_MOBILE")
        CHOSED_CONTACT_MAIL = GetStringValue(oRow, "EMAIL")
        ' For a contact with no birth date, CHOSED_CONTACT_BIRTHDAY keeps its previous value.
        If GetValue(oRow, "BIRTHDATE") IsNot Nothing Then CHOSED_CONTACT_BIRTHDAY = GetValue(oRow, "BIRTHDATE")
        ' A missing company id gives 0.
        CHOSED_COMPANY_ID = CInt(If(GetValue(oRow, "COMPANY_ID"), 0))
        CHOSED_COMPANY_NAME = GetStringValue(oRow, "CompanyName")
        ' With no selection, the active row is selected, so CHOSED_ROWS always holds at least that
        ' row.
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
            ' Adding is refused while the year is closed.
            If G_Postavke_DB.SYS_YEAR_CLOSED Then
                MessageBox.Show(modPUB_ADMINISTRATE_DOCUMENT_FORBDEN, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim gNewID As Guid = Guid.Empty
            ' MEM_CARD_TYPE 1 opens the _CK contact card, and any other value opens the standard
            ' card. Both open in mode 3, with the company preset when the list belongs to one
            ' company.
            If G_Postavke_LOCAL.MEM_CARD_TYPE = 1 Then
                Dim frm As New frm_BASE_Contact_FOOL_CK(m_bChoseForm)
                frm.SetMode(3)
                If m_CompanyID > 0 Then frm.SetCompany(m_CompanyID, m_CompanyName)
                frm.ShowDialog()
                If frm.IsChanged Then gNewID = frm.m_Contact.Contact_ID
                frm.Dispose()
            Else
                Dim frm As New frm_BASE_Contact_FOOL(m_bChoseForm)
                frm.SetMode(3)
                If m_CompanyID > 0 Then frm.SetCompany(m_CompanyID, m_CompanyName)
                frm.ShowDialog()
                If frm.IsChanged Then gNewID = frm.m_Contact.Contact_ID
                frm.Dispose()
            End If
            ' Only a saved new contact, recognised by a non-empty id, triggers the reload and
            ' moves the active row to it.
            If Not gNewID.Equals(Guid.Empty) Then
                RefreshData()
                GridRowSelect(grdItems, gNewID, "ID")
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDetail_Click(sender As Object, e As EventArgs) Handles btnDetail.Click
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub
            Dim gID As Guid = GetValue(grdItems.ActiveRow, "ID")
            ' Only a non-Nothing result reloads the list and reselects the same contact.
            If ShowContactDetail(gID, 2, False) IsNot Nothing Then
                RefreshData()
                GridRowSelect(grdItems, gID, "ID")
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub
            ' Answering No keeps the contact. Deleting is followed by a reload, which also
            ' reapplies the search.
            If MessageBox.Show("Izbrisati kontakt " & GetStringValue(grdItems.ActiveRow, "Kontakt") & "?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
            Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
            DL.BASE_DeleteContact(GetValue(grdItems.ActiveRow, "ID"))
            RefreshData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(GetErrorMessage(ex.Message))
        End Try
    End Sub

    Private Sub btnExportExcel_Click(sender As Object, e As EventArgs) Handles btnExportExcel.Click
        Using dlg As New SaveFileDialog
            dlg.Filter = "Excel (*.xlsx)|*.xlsx"
            dlg.FileName = "Kontakti.xlsx"
            If dlg.ShowDialog() = DialogResult.OK Then
                Dim exp As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                ' The grid is bound to the filtered view, so the file holds only the rows the
                ' search leaves.
                exp.Export(grdItems, dlg.FileName)
            End If
        End Using
    End Sub

    Private Sub btnGridSettings_Click(sender As Object, e As EventArgs) Handles btnGridSettings.Click
        Dim frm As New frm_BASE_GRID_SETTINGS_CONTACT
        frm.ShowDialog()
        frm.Dispose()
        ' Binding Nothing and then the view again rebuilds the grid, so changes from the settings
        ' dialog show without reloading the data.
        grdItems.DataSource = Nothing
        grdItems.DataSource = m_dvResult
    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        txtFind.Text = ""
        txtFind.Focus()
    End Sub

    Private Sub cbSelectAll_CheckedChanged(sender As Object, e As EventArgs) Handles cbSelectAll.CheckedChanged
        For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In grdItems.Rows
            ' Selects or clears every row currently in the grid.
            oRow.Selected = cbSelectAll.Checked
        Next
    End Sub

    Private Sub grdItems_DoubleClick(sender As Object, e As EventArgs) Handles grdItems.DoubleClick
        If m_bChoseForm Then btnChose_Click(Nothing, Nothing) Else btnDetail_Click(Nothing, Nothing)
    End Sub

    Private Sub grdItems_InitializeLayout_Base(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        ' Sets caption, width and position 0 to 5 for the six listed columns each time the grid
        ' lays out.
        GridSettingsColors(grdItems, True)
        GridSettingsColumns(grdItems, "Kontakt", "Kontakt", 200, 0, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "CompanyName", "Naziv firme", 200, 1, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "PHONE_MOBILE", "Mobitel", 110, 2, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "PHONE_WORK", "Telefon", 100, 3, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "EMAIL", "E-MAIL", 150, 4, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdItems, "PRIMARY_ADDRESS_CITY", "Grad", 100, 5, Infragistics.Win.HAlign.Left, Nothing)
    End Sub
End Class
